''' <summary>The document list (PDFSUB) and the history list (POPFM), opened from the toolbar.</summary>
Public Class ListTests

    ''' <summary>
    ''' Writes a one-character file and sets its last write time to a fixed base time plus MINUTES,
    ''' so the lists' date column and their order are known in advance: MINUTES 10 gives 2026/12/01
    ''' 09:10:00.
    ''' </summary>
    Private Function Put(ByVal DIR As String, ByVal NAME As String, ByVal MINUTES As Integer) As String
        Dim F = Path.Combine(DIR, NAME)
        File.WriteAllText(F, "x")
        File.SetLastWriteTime(F, New Date(2026, 12, 1, 9, 0, 0).AddMinutes(MINUTES))
        Return F
    End Function

    ''' <summary>
    ''' Flattens each list item to its subitem texts joined by "|", so a row reads as number, date
    ''' and mark, e.g. " 001|2026/12/01 09:00:00|".
    ''' </summary>
    Private Function Rows(ByVal V As ListView) As List(Of String)
        Return V.Items.Cast(Of ListViewItem).Select(Function(I) String.Join("|", I.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))).ToList()
    End Function

    <Fact>
    Public Sub DocumentsAreListedNewestFirstMarkedFilteredAndDeleted()
        Dim W = NewWork()
        StartHost()
        Dim OLD = Put(Path.Combine(W, "RES"), "TKKsiquc01res_20261201090000000100.pdf", 0)
        Put(Path.Combine(W, "FACE"), "TKKsiquc01res_20261201091000000100.xml", 10)
        Dim KEPT = Put(Path.Combine(W, "RES"), "YZKsiquc01res_20261201092000000100.pdf", 20)
        ' The PDF-only filter starts off; closing the form stores the box's state back here, as
        ' the last assert shows, and Finally resets it so later tests start unfiltered.
        PDFSUB.PDFCHKD = False
        ' As on a PC without a per-PC INI: no stored bounds.
        PDFSUB.ME_YOKO = 0 : PDFSUB.ME_TATE = 0
        ' The TKK files from RES and FACE both go to TOKUVEW and the YZK file to YAKUVEW; each
        ' list is newest first and numbered from the oldest, so the 09:10 XML is 002.
        Forms.TOPFM.Show()
        Try
            Forms.TOPFM.KEY_KEN.PerformClick()
            Dim P = Forms.PDFSUB
            ' Zero stored bounds must still open a window no smaller than its minimum size.
            Assert.True(P.Width >= P.MinimumSize.Width AndAlso P.Height >= P.MinimumSize.Height, P.Size.ToString())
            Assert.Equal({" 002|× 2026/12/01 09:10:00|", " 001|2026/12/01 09:00:00|"}, Rows(P.TOKUVEW))
            Assert.Equal({" 001|2026/12/01 09:20:00|"}, Rows(P.YAKUVEW))
            ' Opening a non-PDF entry says there is nothing to show, and marks it seen.
            P.TOKUVEW.Items(0).Selected = True
            ' Row 0 is the XML entry: it carries × until opened and ○ afterwards.
            Dim SEEN = Answer(Sub() P.KEY_LOAD00.PerformClick(), Sub(F) CloseIt(F, DialogResult.OK))
            Assert.Equal("【情報が存在しません。】", BoxText(SEEN.Single()))
            Assert.Equal("○", P.TOKUVEW.Items(0).SubItems(2).Text)
            ' The PDF-only box leaves the PDF files.
            P.PDFCHK.Checked = True
            ' With the filter on, the XML row is hidden and only the 09:00 PDF remains.
            Assert.Equal({" 001|2026/12/01 09:00:00|"}, Rows(P.TOKUVEW))
            ' 削除 asks first; No keeps the file, Yes deletes it.
            P.TOKUVEW.Items(0).Selected = True
            SEEN = Answer(Sub() P.KEY_DEL00.PerformClick(), Sub(F) CloseIt(F, DialogResult.No))
            Assert.Contains("削除しますか", BoxText(SEEN.Single()))
            Assert.True(File.Exists(OLD))
            Answer(Sub() P.KEY_DEL00.PerformClick(), Sub(F) CloseIt(F, DialogResult.Yes))
            Assert.False(File.Exists(OLD))
            ' The list is empty because the filter still hides the XML entry.
            Assert.Empty(Rows(P.TOKUVEW))
            ' A file that cannot be deleted (held, as by its viewer) is reported and stays listed.
            Process.Start("chattr", "+i " & KEPT).WaitForExit()
            P.YAKUVEW.Items(0).Selected = True
            SEEN = Answer(Sub() P.KEY_DEL01.PerformClick(), Sub(F) CloseIt(F, DialogResult.Yes))
            ' The confirmation comes first and the failure report second, so the failure is the
            ' last box seen.
            Assert.Contains("削除できませんでした", BoxText(SEEN.Last()))
            Assert.Single(Rows(P.YAKUVEW))
            P.Close()
            Assert.True(PDFSUB.PDFCHKD)
        Finally
            ' chattr +i makes the file immutable, so deleting it fails even for its owner; this
            ' clears the flag again so the work folder can be removed later.
            Process.Start("chattr", "-i " & KEPT).WaitForExit()
            PDFSUB.PDFCHKD = False
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HistoryListsRenamedResultsAndShowsOneAgain()
        Dim W = NewWork()
        StartHost()
        Put(Path.Combine(W, "RES"), "OQSsiquc01res-山田　太郎_20261201090000000100.XML", 0)
        Put(Path.Combine(W, "FACE"), "OQSsiquc01res-佐藤　花子_20261201091000000100.XML", 10)
        Forms.TOPFM.Show()
        Try
            Dim LISTED As List(Of String) = Nothing
            Answer(Sub() Forms.TOPFM.KEY_POP.PerformClick(), Sub(F)
                                                                 Dim P = CType(F, POPFM)
                                                                 LISTED = Rows(P.TOKUVEW)
                                                                 ' Items(1) is the older 山田 entry, since the list is
                                                                 ' newest first; loading it renames the file back to
                                                                 ' its name without "-name".
                                                                 P.TOKUVEW.Items(1).Selected = True
                                                                 P.KEY_LOAD00.PerformClick()
                                                             End Sub)
            Assert.Equal({" 002|佐藤　花子|2026/12/01 09:10:00", " 001|山田　太郎|2026/12/01 09:00:00"}, LISTED)
            Assert.True(File.Exists(Path.Combine(W, "RES", "OQSsiquc01res_20261201090000000100.XML")))
            Assert.Single(Directory.GetFiles(Path.Combine(W, "RES")))
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

End Class
