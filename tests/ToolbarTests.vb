''' <summary>The toolbar (TOPFM) in this process: first request, error files, 更新, 設定 and the inspection mode.</summary>
Public Class ToolbarTests

    ''' <summary>
    ''' Showing TOPFM with the host running is enough for it to write the initial request into REQ;
    ''' a result file under the same ID in RES is then taken up by one 更新 click, which opens no
    ''' window, deletes the file and puts the version in the title.
    ''' </summary>
    <Fact>
    Public Sub FirstPaintWritesTheInitialRequestAndItsAnswerSetsTheTitle()
        Dim W = NewWork()
        StartHost()
        Forms.TOPFM.Show()
        Try
            ' WaitFor pumps messages, so the form's own events run on this thread while the test
            ' waits for the request file to appear.
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(W, "REQ", "OQSsiquc01req_20000000000000000000.XML"))))
            Assert.True(Forms.TOPFM.KEY_KEN.Enabled And Forms.TOPFM.KEY_POP.Enabled)
            Dim ANS = Path.Combine(W, "RES", "OQSsiquc01res_20000000000000000000.XML")
            File.WriteAllText(ANS, "<XmlMsg/>")
            ' Every modal window would be cancelled by CloseIt, so an empty SEEN shows the poll
            ' opened none.
            Dim SEEN = Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), Sub(F) CloseIt(F))
            Assert.Empty(SEEN)
            Assert.False(File.Exists(ANS))
            Assert.Equal("ＳＨＩＫＡＫＵ : Version 2.00", Forms.TOPFM.Text)
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OnlyTheJobsListedForThisPcAreEnabled()
        ' NewWork(1) sets START.OQSFLG to 1 instead of the default 3; with that value only KEY_POP
        ' is left enabled.
        NewWork(1)
        StartHost()
        Forms.TOPFM.Show()
        Try
            Assert.False(Forms.TOPFM.KEY_KEN.Enabled)
            Assert.True(Forms.TOPFM.KEY_POP.Enabled)
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub WhenTheHostProgramIsGoneTheToolbarAsksWhetherToEnd()
        NewWork()
        StopHost()
        Forms.TOPFM.Show()
        Try
            Dim SEEN = Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), Sub(F) CloseIt(F, DialogResult.No))
            Assert.Single(SEEN)
            ' BoxText gives "" when Mono's private field is absent, so this check fails rather
            ' than passing on an unreadable box.
            Assert.Contains("終了しますか", BoxText(SEEN(0)))
            Assert.True(Forms.TOPFM.Visible)
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnErrorFileShowsItsFirstLineAndIsDeleted()
        Dim W = NewWork()
        StartHost()
        ' The error file is put in FACE before the form is shown; the poll shows its first line in
        ' ERRSB and then deletes it.
        Dim ERRF = Path.Combine(W, "FACE", "OQSsiquc01req_20261215093000120100.ERR")
        File.WriteAllLines(ERRF, {"EQ0001 顔認証に失敗しました", "詳細"})
        Forms.TOPFM.Show()
        Try
            Dim SHOWN As String = ""
            Dim SEEN = Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), Sub(F)
                                                                            SHOWN = CType(F, ERRSB).PT_ERRSTR.Text
                                                                            CType(F, ERRSB).KEY_END.PerformClick()
                                                                        End Sub)
            Assert.Equal("EQ0001 顔認証に失敗しました", SHOWN)
            Assert.False(File.Exists(ERRF))
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UpdatePollsAtOnceAndTellsOfWaitingRequests()
        Dim W = NewWork()
        StartHost()
        Forms.TOPFM.Show()
        Try
            Assert.True(WaitFor(Function() Directory.GetFiles(Path.Combine(W, "REQ")).Length = 1))
            Dim NOTICES As Integer = 0
            ' Each COUNT call adds another Load handler, so after the second call one notice would
            ' add 2; the final check still catches any notice at all.
            Dim COUNT = Sub() AddHandler Forms.MSGFM.Load, Sub() NOTICES += 1
            ' The initial request still waits: the notice shows.
            COUNT()
            ' This .ERR in RES must be consumed by the poll while the initial request is still
            ' waiting in REQ, which is what brings the notice.
            File.WriteAllText(Path.Combine(W, "RES", "OQSsiquc01req_1.ERR"), "E1")
            Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), Sub(F) CloseIt(F))
            Assert.False(File.Exists(Path.Combine(W, "RES", "OQSsiquc01req_1.ERR")))
            Assert.Equal(1, NOTICES)
            ' Nothing waits: no notice.
            File.Delete(Directory.GetFiles(Path.Combine(W, "REQ"))(0))
            COUNT()
            ' Clicked without Answer, so any modal window opened here would have nothing to close
            ' it.
            Forms.TOPFM.KEY_UPDATE.PerformClick()
            Assert.Equal(1, NOTICES)
        Finally
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    ''' <summary>Which pixels of C are dark as drawn on the X screen, once what is pending is painted.</summary>
    Private Function OnScreen(ByVal C As Control) As String
        ' The condition never holds, so this only pumps messages for one second to let pending
        ' paints reach the screen.
        WaitFor(Function() False, 1)
        ' Pixels darker than brightness 0.5 become "#", row after row; a 2x2 control with only its
        ' top-left pixel dark gives "#...".
        Using BMP As New Drawing.Bitmap(C.Width, C.Height), G = Drawing.Graphics.FromImage(BMP)
            ' CopyFromScreen reads the X screen itself, so whatever is drawn over the control's
            ' area lands in the string too.
            G.CopyFromScreen(C.PointToScreen(Drawing.Point.Empty), Drawing.Point.Empty, C.Size)
            Return String.Concat(From Y In Enumerable.Range(0, C.Height) From X In Enumerable.Range(0, C.Width)
                                 Select If(BMP.GetPixel(X, Y).GetBrightness() < 0.5, "#", "."))
        End Using
    End Function

    <Fact>
    Public Sub SettingsChangeTheMonthsKeptInThePerPcIni()
        NewWork()
        StartHost()
        Forms.TOPFM.Show()
        Try
            ' YAKU_MUN is read through the type, so it outlives the form; the Finally puts it back
            ' to 3 for the other tests.
            HOSPFM.YAKU_MUN = 3
            Answer(Sub() Forms.TOPFM.KEY_HOSP.PerformClick(), Sub(F)
                                                                  Assert.Equal(3D, CType(F, HOSPFM).YAKU_NUD.Value)
                                                                  ' The box shows its number: the screen changes with it (no caret in it meanwhile).
                                                                  CType(F, HOSPFM).KEY_END.Select()
                                                                  Dim SHOWN = OnScreen(CType(F, HOSPFM).YAKU_NUD)
                                                                  ' The value changes to 12 but the form is left by
                                                                  ' KEY_END, so the stored months stay 3.
                                                                  CType(F, HOSPFM).YAKU_NUD.Value = 12
                                                                  Assert.NotEqual(SHOWN, OnScreen(CType(F, HOSPFM).YAKU_NUD))
                                                                  CType(F, HOSPFM).KEY_END.PerformClick()
                                                              End Sub)
            Assert.Equal(3, HOSPFM.YAKU_MUN)
            Answer(Sub() Forms.TOPFM.KEY_HOSP.PerformClick(), Sub(F)
                                                                  ' Here the text is typed and KEY_OK is used, which
                                                                  ' is the path that stores 12 in YAKU_MUN.
                                                                  CType(F, HOSPFM).YAKU_NUD.Text = "12"
                                                                  CType(F, HOSPFM).KEY_OK.PerformClick()
                                                              End Sub)
            Assert.Equal(12, HOSPFM.YAKU_MUN)
            ' INI_FREE_LAN was set by NewWork to OQS_Shikaku_TEST.INI, so saving writes beside the
            ' test assembly under that name.
            Dim INI = Path.Combine(AppDir, START.INI_FREE_LAN)
            ' A return of 0 is the expected result; index 2 of the saved file holds the months,
            ' the same line StartTests checks for "3".
            Assert.Equal(0, START.START_FIL_SAVE(INI))
            Assert.Equal("12", File.ReadAllLines(INI)(2))
        Finally
            HOSPFM.YAKU_MUN = 3
            Forms.TOPFM.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InspectionModeShowsTheParserSkipsTheHostCheckAndAsksBeforeClosing()
        Dim W = NewWork()
        ' COM_LINE "KEN" selects the inspection mode, and with the host stopped the single window
        ' seen shows no host question is asked.
        START.COM_LINE = "KEN"
        StopHost()
        File.WriteAllText(Path.Combine(W, "RES", "OQSsiquc01req_2.ERR"), "E2")
        Forms.TOPFM.Show()
        Try
            Assert.True(Forms.ACFM.Visible)
            Dim ENDBUTTON As Boolean = False
            Dim SEEN = Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), Sub(F)
                                                                            ENDBUTTON = CType(F, ERRSB).KEY_QUIT.Visible
                                                                            CloseIt(F)
                                                                        End Sub)
            Assert.Single(SEEN)
            Assert.True(ENDBUTTON)
            ' Closing the toolbar asks first; answering No leaves it visible.
            SEEN = Answer(Sub() Forms.TOPFM.Close(), Sub(F) CloseIt(F, DialogResult.No))
            Assert.Contains("終了しますか", BoxText(SEEN.Single()))
            Assert.True(Forms.TOPFM.Visible)
        Finally
            ' The mode's command line is cleared and ACFM, opened by the mode, is disposed along
            ' with TOPFM.
            START.COM_LINE = ""
            Forms.TOPFM.Dispose()
            Forms.ACFM.Dispose()
        End Try
    End Sub

End Class
