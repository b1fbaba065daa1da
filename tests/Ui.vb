Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Answers, in order, the modal dialogs and message boxes that a test's action opens: a WinForms
''' timer finds the topmost modal form and hands it to the next answer. A dialog with no answer
''' left, or left open by its answer, is cancelled, so a test never hangs. Seen holds each dialog's
''' caption and message.
''' </summary>
Friend Class Answers
    Implements IDisposable

    Private ReadOnly queue As New Queue(Of Action(Of Form))
    Private WithEvents timer As New Timer With {.Interval = 100}
    Private last As Form
    Private answered As Date
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(ParamArray answers() As Action(Of Form))
        For Each a In answers
            queue.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Public ReadOnly Property Remaining As Integer
        Get
            Return queue.Count
        End Get
    End Property

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then top = f
        Next
        If top Is Nothing Then Return
        If top Is last Then
            ' An answer that left its dialog open for five seconds has missed: cancel the dialog.
            If (Date.Now - answered).TotalSeconds > 5 Then
                Seen.Add("(left open)")
                top.DialogResult = DialogResult.Cancel
                answered = Date.Now
            End If
            Return
        End If
        last = top
        answered = Date.Now
        Dim msg = top.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(top.Text & "|" & If(msg Is Nothing, "", CStr(msg.GetValue(top))))
        If queue.Count = 0 Then
            top.DialogResult = DialogResult.Cancel
        Else
            queue.Dequeue()(top)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

Friend Module Ui

    ' Three address-book lines in the program's format.
    Public Const EntryA As String = """A 太郎"",""様"","""",""(なし)"",""100-0001"",""東京都千代田区千代田"",""1-1"""
    Public Const EntryB As String = """B 花子"",""殿"",""(株)B"",""御中"",""530-0001"",""大阪府大阪市北区梅田"",""2-2"""
    Public Const EntryC As String = """C 次郎"",""先生"","""",""(なし)"",""104-0061"",""東京都中央区銀座"",""3-3"""

    ''' <summary>Closes the dialog with the result, as its button would.</summary>
    Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Runs the step on the dialog, then clicks its button with this text.</summary>
    Function Press(text As String, Optional before As Action(Of Form) = Nothing) As Action(Of Form)
        Return Tap(Function(f) Find(Of Button)(f, text), before)
    End Function

    ''' <summary>Runs the step on the dialog, then clicks the button or menu item that pick gives.</summary>
    Function Tap(pick As Func(Of Form, Object), Optional before As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(f)
                   If before IsNot Nothing Then before(f)
                   Dim target = pick(f)
                   f.BeginInvoke(New MethodInvoker(Sub() CallByName(target, "PerformClick", CallType.Method)))
               End Sub
    End Function

    ''' <summary>Answers a file dialog with the path, as if typed into it and confirmed.</summary>
    Function ChooseFile(dialog As FileDialog, path As String) As Action(Of Form)
        Return Sub(f)
                   CType(GetField(dialog, "fileNameComboBox"), ComboBox).Text = path
                   Dim b = CType(GetField(dialog, "openSaveButton"), Button)
                   f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
               End Sub
    End Function

    Function Find(Of T As Control)(parent As Control, text As String) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso c.Text = text Then Return CType(c, T)
            Dim inner = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Function GetField(o As Object, name As String) As Object
        Return FieldOf(o, name).GetValue(o)
    End Function

    Sub SetField(o As Object, name As String, value As Object)
        FieldOf(o, name).SetValue(o, value)
    End Sub

    Private Function FieldOf(o As Object, name As String) As FieldInfo
        Dim t = o.GetType()
        Do
            Dim fi = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If fi IsNot Nothing Then Return fi
            t = t.BaseType
        Loop
    End Function

    ''' <summary>Calls a private or protected method, as its event would.</summary>
    Function Invoke(o As Object, name As String, ParamArray args() As Object) As Object
        Dim t = o.GetType()
        Do Until t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance) IsNot Nothing
            t = t.BaseType
        Loop
        Try
            Return t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Types one character into the box; True when its KeyPress handler dropped it.</summary>
    Function Dropped(box As Control, ch As Char) As Boolean
        Dim e As New KeyPressEventArgs(ch)
        Invoke(box, "OnKeyPress", e)
        Return e.Handled
    End Function

    ''' <summary>Writes exactly what 試用する writes: a trial that started at the given time.</summary>
    Sub StartTrial(Optional started As Date? = Nothing)
        Registry.CurrentUser.DeleteSubKeyTree("Software\HalMakerEx", False)
        Dim dt = If(started, Date.Now)
        WriteReg("R", "1")
        WriteReg("S", Date2String(dt))
        WriteReg("F", "0")
        WriteReg("D", dt.ToString("yyyy/MM/dd"))
    End Sub

    ''' <summary>Starts frmMain as the program does, behind a trial begun now.</summary>
    Function StartMain() As frmMain
        StartTrial()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Writes an address book in the program's format and opens it in the form.</summary>
    Function OpenBook(f As frmMain, ParamArray rows() As String) As String
        Dim path = IO.Path.Combine(strMyDocPath, "book" & Guid.NewGuid().ToString("N") & ".csv")
        File.WriteAllLines(path, rows, Text.Encoding.Default)
        SetField(f, "strCsvFileName", path)
        Invoke(f, "ReadFile")
        Return path
    End Function

    Function Row(f As frmMain, i As Integer) As String
        Dim parts As New List(Of String)
        For Each s As ListViewItem.ListViewSubItem In f.ListView1.Items(i).SubItems
            parts.Add(s.Text)
        Next
        Return String.Join(",", parts)
    End Function
End Module
