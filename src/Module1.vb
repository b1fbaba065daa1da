Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Values shared by the forms: the label design, the list and browser settings, the program's
''' folders, the search flags and the trial store that the comments call the initialisation file.
''' </summary>
Module Module1

    '検索
    Public strFind As String
    Public blnEndFind As Boolean

    'ワンタイム試用
    Public blnOneTime As Boolean

    'デザイン (GetInitialFile で設定)
    Public strFontFamily As String
    Public strFontSize(4) As String
    Public strFontStyle(4) As String
    Public strFontAlign(4) As String
    Public intSDivision As Integer
    Public intLDivision As Integer
    Public strLabelHeight As String
    Public strLabelWidth As String
    Public strLabelMarginTop As String
    Public strLabelMarginLeft As String
    Public bytOutputAdd2 As Byte
    Public bytOutputOrg As Byte
    Public bytTDPadding As Byte
    Public strTDPadding As String
    Public intListFontSize As Integer

    'ブラウザ
    Public bytUsedBrowser As Byte
    Public strBrowserPath As String

    'フォルダ
    Public strMyDocumentPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Public strMyDocPath As String = Path.Combine(strMyDocumentPath, "HalMakerEx")
    Public strApplicationDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "HalMaker")
    Public strAppDataPath As String = Path.Combine(strApplicationDataPath, "HalMakerEx")
    Public ProgramFilesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)

    '郵便番号データ
    Public strZipPath As String
    Public strZipDate As String

    Private Const REG_KEY As String = "Software\HalMakerEx"

    ''' <summary>
    ''' True when the program's key exists under HKEY_CURRENT_USER.
    ''' </summary>
    Public Function ExistReg() As Boolean
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY)
            Return k IsNot Nothing
        End Using
    End Function

    ''' <summary>
    ''' Returns the value, or "" when the key or the value is missing.
    ''' </summary>
    Public Function ReadReg(ByVal strName As String) As String
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY)
            If k Is Nothing Then Return ""
            Return CStr(k.GetValue(strName, ""))
        End Using
    End Function

    Public Function WriteReg(ByVal strName As String, ByVal strValue As String) As Boolean
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(REG_KEY)
            k.SetValue(strName, strValue)
        End Using
        Return True
    End Function

    Private Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss"

    Public Function Date2String(ByVal dt As Date) As String
        Return dt.ToString(DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function String2Date(ByVal s As String) As Date
        Return Date.ParseExact(s, DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Opens the address in the user's default browser; a failure is told in a message box owned
    ''' by f.
    ''' </summary>
    Public Function f_OpenUrl(ByVal strUrl As String, ByVal f As Form) As Boolean
        Try
            ' Mono's shell execute cannot start a handler here, so on Unix the desktop's opener is
            ' asked by name.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", strUrl)
            Else
                Process.Start(strUrl)
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(f, strUrl & " を開くことができませんでした." & vbCrLf & _
                            "エラー内容:" & ex.Message, "はいぱー宛名ラベル作成 EX", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Module
