''' <summary>
''' Checks postal-code search both ways, from a code and from an address, against a two-line postal
''' file written into strZipPath. It also checks that a search with no match leaves the fields
''' unchanged, and reads the postal data date from zip.ini.
''' </summary>
Public Class ZipTests

    <Fact>
    Sub SearchByCodeByAddressAndWithoutMatch()
        Dim f = StartMain()
        File.WriteAllLines(strZipPath & "KEN_TEST.CSV", {
            "47381,""90718"",""9071800"",""ｵｷﾅﾜｹﾝ"",""ﾔｴﾔﾏｸﾞﾝﾀｹﾄﾐﾁｮｳ"",""ｲｶﾆｹｲｻｲｶﾞﾅｲﾊﾞｱｲ"",""沖縄県"",""八重山郡竹富町"",""以下に掲載がない場合"",0,0,0,0,0,0",
            "47381,""90718"",""9071801"",""ｵｷﾅﾜｹﾝ"",""ﾔｴﾔﾏｸﾞﾝﾀｹﾄﾐﾁｮｳ"",""ﾊﾃﾙﾏ"",""沖縄県"",""八重山郡竹富町"",""波照間"",0,0,0,0,0,0"}, Text.Encoding.Default)
        Dim search = Press("O K", Sub(d) CType(d, dlgZipNum).btnSearch.PerformClick())

        f.txtZipNum.Text = "907-1801"
        Using ui As New Answers(search)
            f.btnZipCode.PerformClick()
        End Using
        Assert.Equal("907-1801", f.txtZipNum.Text)
        Assert.Equal("沖縄県八重山郡竹富町波照間", f.txtAddress1.Text)

        f.txtZipNum.Text = ""
        f.txtAddress1.Text = "波照間"
        Using ui As New Answers(search)
            f.MenuItemZip.PerformClick()
        End Using
        Assert.Equal("907-1801", f.txtZipNum.Text)
        Assert.Equal("沖縄県八重山郡竹富町波照間", f.txtAddress1.Text)

        ' An unmatched code brings up the not-found message (Seen(1)), and cancelling the search
        ' leaves the code and the earlier address as they were.
        f.txtZipNum.Text = "999-9999"
        Using ui As New Answers(Press("検 索(&S)"), Reply(DialogResult.OK), Press("キャンセル"))
            f.btnZipCode.PerformClick()
            Assert.Equal("郵便番号検索|該当するデータが見つかりませんでした.", ui.Seen(1))
        End Using
        Assert.Equal("999-9999", f.txtZipNum.Text)
        Assert.Equal("沖縄県八重山郡竹富町波照間", f.txtAddress1.Text)
        f.Hide()
    End Sub

    <Fact>
    Sub PostalDataDateFromZipIni()
        Dim f = StartMain()
        File.WriteAllLines(strZipPath & "zip.ini", {"[Date]", "D=2026/10/31"})
        Invoke(f, "GetZipIni")
        Assert.Equal("2026/10/31", strZipDate)
        File.Delete(strZipPath & "zip.ini")
        ' With zip.ini deleted, GetZipIni falls back to the fixed "(不明)" text.
        Invoke(f, "GetZipIni")
        Assert.Equal("(不明)", strZipDate)
        f.Hide()
    End Sub
End Class
