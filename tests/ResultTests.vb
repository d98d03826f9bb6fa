''' <summary>Results read through the host's database (the SQL Server stand-in): new and registered people, several on one card, errors and document requests.</summary>
Public Class ResultTests
    Implements IDisposable

    ''' <summary>
    ''' The work folder; xUnit makes a new instance for each test, so every test gets a fresh one.
    ''' </summary>
    Private ReadOnly W As String

    Public Sub New()
        W = NewWork()
        StartHost()
        StartSql()
        Forms.TOPFM.Show()
        ' Showing TOPFM writes one request at start; the wait makes sure it exists before it is
        ' deleted, so REQ then holds only what each test causes.
        WaitFor(Function() Directory.GetFiles(Path.Combine(W, "REQ")).Length = 1)
        File.Delete(Directory.GetFiles(Path.Combine(W, "REQ"))(0))
    End Sub

    ''' <summary>
    ''' Disposes both forms after each test, so no open form or state carries into the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.TOPFM.Dispose()
        Forms.ACFM.Dispose()
    End Sub

    ''' <summary>
    ''' A format template: {0} is the encrypted column and {1} the patient number; it opens
    ''' Record_Key, decrypts the column as nvarchar and closes the key again.
    ''' </summary>
    Private Const DECRYPT As String = "OPEN SYMMETRIC KEY Record_Key DECRYPTION BY PASSWORD = '<KEN-Password>' SELECT CONVERT(nvarchar, DecryptByKey({0})) FROM 名簿 WHERE 患者番号 = {1} CLOSE SYMMETRIC KEY Record_Key"

    <Fact>
    Public Sub APersonNotInTheDatabaseIsShownWithTheAddressSplitAndADatFile()
        ' The result's id reappears in the DAT file's name and in the renamed RES file.
        PutResult(W, "new-person.XML", "20261215100000000100")
        Dim SHOWN As New List(Of String)
        Dim SEEN = Poll(Sub(F)
                            Dim R = CType(F, RETFM)
                            SHOWN.AddRange({R.LB_NAME.Text, R.LB_FURI.Text, R.LB_HO0.Text, R.LB_BSDEY.Text})
                            R.KEY_END.PerformClick()
                        End Sub)
        Assert.Single(SEEN)
        Assert.Equal("高橋　次郎", SHOWN(0))
        Assert.Equal("タカハシ　ジロウ", SHOWN(1))
        Assert.Equal("01 13 001 2", SHOWN(2))
        ' The birth date is shown in the Japanese era with an age that depends on today, so only
        ' the age's digits are left open.
        Assert.Matches("^平成 02年 07月 07日 \( \d+歳 \)$", SHOWN(3))
        ' The DAT is one "|"-separated line; trailing whitespace is cut so the last field splits
        ' cleanly.
        Dim DAT = File.ReadAllText(Path.Combine(W, "DAT", "OQS_20261215100000000100.DAT")).TrimStart(ChrW(&HFEFF)).TrimEnd().Split("|"c)
        Assert.Equal({"高橋", "次郎", "タカハシ", "ジロウ", "1 男性", "1990/07/07"}, DAT.Skip(11).Take(6))
        ' The address arrives as one text and is split into 東京都渋谷区 and 渋谷９－９, fields 20 and 21.
        Assert.Equal({"150-0002", "東京都渋谷区", "渋谷９－９"}, DAT.Skip(19).Take(3))
        Assert.Equal({"01130012", "５６", "７８", "00"}, DAT.Skip(26).Take(4))
        Assert.True(File.Exists(Path.Combine(W, "RES", "OQSsiquc01res-高橋　次郎_20261215100000000100.XML")))
        ' Kana parted by a full-width space is split as well.
        PutResult(W, "new-person.XML", "20261215100000000200", "タカハシ ジロウ", "タカハシ　ジロウ")
        ' The two extra PutResult arguments, as every call here uses them, are a text in the
        ' sample and its replacement; here the kana is parted by a full-width space.
        Poll(Sub(F) CType(F, RETFM).KEY_END.PerformClick())
        DAT = File.ReadAllText(Path.Combine(W, "DAT", "OQS_20261215100000000200.DAT")).TrimStart(ChrW(&HFEFF)).TrimEnd().Split("|"c)
        Assert.Equal({"タカハシ", "ジロウ"}, DAT.Skip(13).Take(2))
        ' A name holding a character not allowed in file names: still renamed, so not shown again.
        PutResult(W, "new-person.XML", "20261215100000000300", "<Name>高橋　次郎", "<Name>高橋　次/郎")
        ' "/" cannot be in a file name, so the renamed file holds a full-width ／ instead; the
        ' empty second poll shows the result is not shown again.
        Assert.Single(Poll(Sub(F) CType(F, RETFM).KEY_END.PerformClick()))
        Assert.Empty(Poll(Sub(F) CloseIt(F)))
        Assert.True(File.Exists(Path.Combine(W, "RES", "OQSsiquc01res-高橋　次／郎_20261215100000000300.XML")))
    End Sub

    <Fact>
    Public Sub AResultThatFailsIsKeptInTheHistoryAndPollingGoesOn()
        ' Chart number 100901 has no 名簿 row, so reading the patient fails.
        PutResult(W, "chart-number.XML", "20261215101100000100", "MEDSV_100101", "MEDSV_100901")
        ' No form opens, yet the result still moves into the history under the name it holds.
        Assert.Empty(Poll(Sub(F) CloseIt(F)))
        Assert.True(File.Exists(Path.Combine(W, "RES", "OQSsiquc01res-山田　太郎_20261215101100000100.XML")))
        ' The timer goes on to the next result.
        Dim NEXTRES = PutResult(W, "new-person.XML", "20261215101200000100")
        ' Waits up to 5 for the next result to be taken, which proves the timer still runs after
        ' the failure.
        Dim SEEN = Answer(Sub() WaitFor(Function() Not File.Exists(NEXTRES), 5), Sub(F) CType(F, RETFM).KEY_END.PerformClick())
        Assert.IsType(Of RETFM)(SEEN.Single())
    End Sub

    <Fact>
    Public Sub TheChartNumberInTheResultOpensThePatientAndChangeWritesTheCheckedRows()
        ' A birth date the host database holds with dashes.
        Sql("UPDATE 名簿 SET 生年月日 = '1980-04-05' WHERE 患者番号 = 1001")
        ' The grid columns are label, current value, value from the result and a check; "←" with
        ' no check marks a value that is unchanged.
        PutResult(W, "chart-number.XML", "20261215100100000100")
        Dim ROWS As New List(Of String)
        Poll(Sub(F)
                 Dim G = CType(F, GRAFM)
                 Assert.True(G.PANELA.Visible)
                 For I = 0 To G.PGRD.RowCount - 1
                     ROWS.Add(G.PGRD(0, I).Value & "|" & G.PGRD(1, I).Value & "|" & G.PGRD(2, I).Value & "|" & G.PGRD(3, I).Value)
                 Next
                 G.KEY_HEN.PerformClick()
             End Sub)
        Assert.Equal("氏名|山田　太郎|←|False", ROWS(0))
        Assert.Equal("生年月日|昭55年04月05日|昭55年04月05日|True", ROWS(2))
        Assert.Equal("郵便番号|100-0001|160-0022|True", ROWS(4))
        Assert.Equal("住所１|東京都千代田区|東京都新宿区|True", ROWS(5))
        Assert.Equal("住所２|千代田１－１|新宿５－５|True", ROWS(6))
        ' KEY_HEN writes the checked rows, so decrypting the stored columns gives the new values.
        Assert.Equal({"東京都新宿区"}, Sql(String.Format(DECRYPT, "住所１", 1001)))
        Assert.Equal({"新宿５－５"}, Sql(String.Format(DECRYPT, "住所２", 1001)))
        Assert.Equal({"160-0022"}, Sql(String.Format(DECRYPT, "郵便", 1001)))
        ' Stored encrypted: without the key the column does not hold the text.
        Assert.DoesNotContain(BitConverter.ToString(Text.Encoding.Unicode.GetBytes("新宿")), Sql("SELECT 住所１ FROM 名簿 WHERE 患者番号 = 1001")(0))
        Assert.True(File.Exists(Path.Combine(W, "RES", "OQSsiquc01res-山田　太郎_20261215100100000100.XML")))
    End Sub

    <Fact>
    Public Sub EachMatchingStepFindsItsPatientAndStampsReception()
        ' Reception is stamped when 受付日時 begins with today's date in this format.
        Dim TODAY = Now.ToString("yyyy/MM/dd")
        ' 1: the current card matches; nothing differs, so the summary shows.
        PutResult(W, "current-card.XML", "20261215100200000100")
        Dim SUMMARY As Boolean = False
        Poll(Sub(F)
                 SUMMARY = CType(F, GRAFM).PANELB.Visible
                 CloseIt(F)
             End Sub)
        Assert.True(SUMMARY)
        Assert.StartsWith(TODAY, Sql("SELECT 受付日時 FROM 名簿 WHERE 患者番号 = 1001")(0))
        ' 2: another card of the patient matches and becomes current.
        PutResult(W, "other-card.XML", "20261215100300000100")
        ' Other forms may open as well; exactly one GRAFM must be among them.
        Assert.Single(Poll(Sub(F) CloseIt(F)).OfType(Of GRAFM))
        Assert.Equal({"100201"}, Sql("SELECT カルテ番号 FROM 名簿 WHERE 患者番号 = 1002"))
        Assert.StartsWith(TODAY, Sql("SELECT 受付日時 FROM 名簿 WHERE 患者番号 = 1002")(0))
        ' 3: name, birth date and sex alone: a new card, made current, its page added to 傷病名.
        PutResult(W, "new-card.XML", "20261215100400000100")
        Assert.Single(Poll(Sub(F) CloseIt(F)).OfType(Of GRAFM))
        Assert.StartsWith("* 複数保険登録しました。", Forms.ACFM.PT_ERRSTR.Text)
        ' The new card 100302 gets a 保険 row headed "2 無題", and 名簿 counts 2 cards with 100302 as
        ' the current one.
        Assert.Equal({"06130013|７|６５|02|外科|2 無題"}, Sql("SELECT 保険者番号 + '|' + 保険記号 + '|' + 保険番号 + '|' + 市町村 + '|' + 受診科 + '|' + 見出し FROM 保険 WHERE カルテ番号 = 100302"))
        Assert.Equal({"2|100302"}, Sql("SELECT CONVERT(nvarchar, 保険枚数) + '|' + CONVERT(nvarchar, カルテ番号) FROM 名簿 WHERE 患者番号 = 1003"))
        ' Both 傷病名 rows of patient 1003 carry the page A1A2.
        Assert.Equal({"A1A2", "A1A2"}, Sql("SELECT 保険頁 FROM 傷病名 WHERE 患者番号 = 1003"))
        Assert.StartsWith(TODAY, Sql("SELECT 受付日時 FROM 名簿 WHERE 患者番号 = 1003")(0))
    End Sub

    <Fact>
    Public Sub SeveralPeopleOnOneCardAreListedAndTheChosenOneIsAskedFor()
        Dim RESULT = PutResult(W, "twins.XML", "20261215100500000100")
        Dim ROWS As New List(Of String)
        Poll(Sub(F)
                 Dim T = CType(F, FUTAGO)
                 For I = 0 To T.BGRD.RowCount - 1
                     ROWS.Add(T.BGRD(0, I).Value & "|" & T.BGRD(1, I).Value & "|" & T.BGRD(2, I).Value)
                 Next
                 T.BGRD.CurrentCell = T.BGRD(0, 1)
                 T.KEY_OK.PerformClick()
             End Sub)
        ' The first column holds the kana and the kanji name on two lines.
        Assert.Equal({"タナカ ハジメ" & vbNewLine & "田中　一|男|01", "タナカ フミ" & vbNewLine & "田中　二三|女|02"}, ROWS)
        Dim REQ = Directory.GetFiles(Path.Combine(W, "REQ")).Single()
        Assert.Matches("OQSsiquc01req_\d{16}0100\.XML$", REQ)
        Assert.Contains("<InsuredBranchNumber>02</InsuredBranchNumber>", File.ReadAllText(REQ))
        Assert.False(File.Exists(RESULT))
    End Sub

    <Fact>
    Public Sub ErrorResultsShowTheirMessageAndAreDeleted()
        Dim MESSAGES As New List(Of String)
        Dim HANDLE = Sub(F As Form)
                         MESSAGES.Add(CType(F, ERRSB).PT_ERRSTR.Text)
                         CloseIt(F)
                     End Sub
        Dim RESULT = PutResult(W, "error.XML", "20261215100600000100")
        Poll(HANDLE)
        Assert.False(File.Exists(RESULT))
        ' The first error result has an empty message and shows a fixed text instead; this one
        ' fills the message in.
        PutResult(W, "error.XML", "20261215100700000100", "<ErrorMessage></ErrorMessage>", "<ErrorMessage>EQ9999 障害が発生しました</ErrorMessage>")
        Poll(HANDLE)
        Assert.Equal({"照会対象の資格情報がありません", "EQ9999 障害が発生しました"}, MESSAGES)
    End Sub

    <Fact>
    Public Sub InvalidAndUnregisteredResultsAreMarkedAndRenamed()
        Dim MARKS As New List(Of String)
        Dim HANDLE = Sub(F As Form)
                         ' An invalid result opens ERRFM; a person who is not registered gives
                         ' message boxes instead.
                         If TypeOf F Is ERRFM Then MARKS.Add(CType(F, ERRFM).ARULB2.Text) Else MARKS.Add(BoxText(F))
                         CloseIt(F)
                     End Sub
        PutResult(W, "invalid.XML", "20261215100800000100")
        Poll(HANDLE)
        Assert.Equal({" × 無効"}, MARKS)
        MARKS.Clear()
        PutResult(W, "not-registered.XML", "20261215100900000100")
        Poll(HANDLE)
        Assert.Equal(" ？ システムに資格情報が登録されてません", MARKS(0))
        Assert.Contains("打ち間違いがないか", MARKS(1))
        ' Both results carry this name, so after being marked each one is renamed into RES under
        ' it.
        Assert.Equal(2, Directory.GetFiles(Path.Combine(W, "RES"), "OQSsiquc01res-伊藤　三郎_*.XML").Length)
    End Sub

    <Fact>
    Public Sub AMyNumberCardResultAsksForTheConsentedDocumentsOverTheSetMonths()
        ' With 6 months, StartDate is five months back and EndDate is this month, both ends
        ' counted: December gives July to December; Finally sets it back to 3.
        HOSPFM.YAKU_MUN = 6
        Try
            PutResult(W, "mynumber.XML", "20261215101000000100")
            Poll(Sub(F) CloseIt(F))
            Dim REQS = Directory.GetFiles(Path.Combine(W, "REQ")).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N).ToList()
            Assert.Equal(2, REQS.Count)
            Assert.StartsWith("TKKsiquc01req_", REQS(0))
            Assert.StartsWith("YZKsiquc01req_", REQS(1))
            Dim YZK = File.ReadAllText(Path.Combine(W, "REQ", REQS(1)))
            ' Now is read here, not when the program wrote the file, so the two must fall in the
            ' same month.
            Assert.Contains("<StartDate>" & Now.AddMonths(-5).ToString("yyyyMM") & "</StartDate>", YZK)
            Assert.Contains("<EndDate>" & Now.ToString("yyyyMM") & "</EndDate>", YZK)
        Finally
            HOSPFM.YAKU_MUN = 3
        End Try
    End Sub

End Class
