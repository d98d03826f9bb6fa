Imports System.Xml

''' <summary>ACFM.XML_FIL_SAVE: the three kinds of request file the program writes into REQ.</summary>
Public Class RequestTests

    ''' <summary>
    ''' Maps each child element of /XmlMsg/MessageBody to its text; ToDictionary throws on a
    ''' repeated element name, so such a body fails the test.
    ''' </summary>
    Private Function Body(ByVal F As String) As Dictionary(Of String, String)
        Dim D As New XmlDocument
        D.Load(F)
        Return D.SelectNodes("/XmlMsg/MessageBody/*").Cast(Of XmlNode).ToDictionary(Function(N) N.Name, Function(N) N.InnerText)
    End Function

    <Fact>
    Public Sub InitialTwinAndDocumentRequestsAreWrittenUnderTheirIds()
        Dim W = NewWork()
        Dim REQ = Path.Combine(W, "REQ")
        ' The initial request is named with the fixed number shown, whereas the twin request below
        ' gets sixteen digits followed by 0100.
        Assert.Equal("0 成功", Forms.ACFM.XML_FIL_SAVE("初期", 0, "00000000", "", "", "", "", "", "H", "", ""))
        Assert.Equal({"OQSsiquc01req_20000000000000000000.XML"}, Directory.GetFiles(REQ).Select(AddressOf Path.GetFileName))
        File.Delete(Directory.GetFiles(REQ)(0))

        ' The birth date 1980/04/05 is written without slashes as 19800405.
        Assert.Equal("0 成功", Forms.ACFM.XML_FIL_SAVE("双子", 0, "06123456", "ｱｲｳ", "123", "02", "1980/04/05", "1", "H", "", ""))
        Dim TWIN = Directory.GetFiles(REQ).Single()
        Assert.Matches("^OQSsiquc01req_\d{16}0100\.XML$", Path.GetFileName(TWIN))
        Dim B = Body(TWIN)
        Assert.Equal("02", B("InsuredBranchNumber"))
        Assert.Equal("19800405", B("Birthdate"))
        Assert.Equal("1", B("LimitApplicationCertificateRelatedConsFlg"))
        File.Delete(TWIN)

        ' This kind writes two files, TKK and YZK, whose names match after the three-letter
        ' prefix, so they share one id; the months 2026/10 and 2026/12 become 202610 and 202612.
        Assert.Equal("0 成功", Forms.ACFM.XML_FIL_SAVE("マイナンバー", 0, "06123456", "", "123", "", "1980/04/05", "0", "TY", "2026/10", "2026/12"))
        Dim DOCS = Directory.GetFiles(REQ).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N).ToList()
        Assert.Equal(2, DOCS.Count)
        Assert.StartsWith("TKKsiquc01req_", DOCS(0))
        Assert.StartsWith("YZKsiquc01req_", DOCS(1))
        Assert.Equal(DOCS(0).Substring(3), DOCS(1).Substring(3))
        B = Body(Path.Combine(REQ, DOCS(1)))
        Assert.Equal("202610", B("StartDate"))
        Assert.Equal("202612", B("EndDate"))
        Forms.ACFM.Dispose()
    End Sub

    <Fact>
    Public Sub AMissingRequestFolderFails()
        Dim W = NewWork()
        ' Without the REQ folder, the save reports "1 失敗" and does not create the folder.
        Directory.Delete(Path.Combine(W, "REQ"))
        Assert.Equal("1 失敗", Forms.ACFM.XML_FIL_SAVE("初期", 0, "00000000", "", "", "", "", "", "H", "", ""))
        Forms.ACFM.Dispose()
    End Sub

End Class
