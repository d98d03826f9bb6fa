' The form's load handler fills the date fields, and the routines below do its data work: an
' insurer-name lookup in a list box, SQL updates on MOTOAC run inside one transaction, a
' postal-code lookup on UBINAC that splits an entered address, loading an XML file into TreeView1,
' and writing request XML files. The SQL helpers and both XML routines return strings beginning
' "0" on success and "1" on failure. MOTOAC and UBINAC are opened and closed inside each call, so
' they must be closed when a call starts. Results also land in shared fields such as CHK and BUF.
Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class ACFM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets today's date, then a month range ending at the current month. SATI_DEY00 goes back
    ''' YAKU_MUN-1 months, so the range covers YAKU_MUN months including this one. With YAKU_MUN 3
    ''' and month 05, SATI_DEY00 shows month 03 and SATI_DEY01 month 05.
    ''' </summary>
    Private Sub ACFM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面セット
        IMA_DATE.Text = Now.ToString("yyyy/MM/dd")
        KD_BOTCB.SelectedIndex = 0
        ' BUF keeps "yyyy/MM", the first 7 characters of the date, and DateAdd parses it as the
        ' first day of that month.
        BUF = Microsoft.VisualBasic.Left(IMA_DATE.Text, 7)

        SATI_DEY00.Text = Format(DateAdd("m", 1 - HOSPFM.YAKU_MUN, BUF), "yyyy/MM")
        SATI_DEY01.Text = BUF


    End Sub

    ''' <summary>
    ''' Looks up the first 4 characters of CDNO8 plus ":" as a prefix in HOKENBSLST and returns the
    ''' item text after that 5-character prefix. If there is no match, it tries the first 2
    ''' characters plus ":" and drops 3 characters. With item "0138:ABC", CDNO8 "01380012" gives
    ''' "ABC". It returns "" when nothing matches, or when a 4-character match has CDNO8 ending in
    ''' "･".
    ''' </summary>
    Function HOKEN_NAMELB_PRT(ByVal CDNO8 As String) As String

        Dim II As Integer
        Dim SETSTR As String

        HOKEN_NAMELB_PRT = ""
        SETSTR = ""
        II = HOKENBSLST.FindString(Microsoft.VisualBasic.Left(CDNO8, 4) & ":")
        If II >= 0 Then
            If Microsoft.VisualBasic.Right(CDNO8, 1) = "･" Then
                SETSTR = ""
            Else
                SETSTR = Microsoft.VisualBasic.Right(HOKENBSLST.Items(II).ToString, _
                        Len(HOKENBSLST.Items(II).ToString) - 5)
            End If
        Else
            II = HOKENBSLST.FindString(Microsoft.VisualBasic.Left(CDNO8, 2) & ":")
            If II >= 0 Then
                SETSTR = Microsoft.VisualBasic.Right(HOKENBSLST.Items(II).ToString, _
                        Len(HOKENBSLST.Items(II).ToString) - 3)
            Else
                SETSTR = ""
            End If
        End If
        HOKEN_NAMELB_PRT = SETSTR

    End Function
    ''' <summary>
    ''' Runs one statement in its own transaction. Rows affected go to CHK. A CRTSTR of "*" becomes
    ''' PROGRAM_GRA as the message caption, and an empty CRTSTR fails silently.
    ''' </summary>
    Function AC_SAVE_MOTOAC_SQL(ByVal SQLTX As String, ByVal CRTSTR As String) As String
        '（自院システム）ＳＱＬ更新
        If CRTSTR = "*" Then
            CRTSTR = PROGRAM_GRA
        End If

        ' Open sits outside Try, so a failure to open reaches the caller as an exception instead
        ' of "1 失敗".
        MOTOAC.Open()
        Dim shoriMOTO As SqlClient.SqlCommand = MOTOAC.CreateCommand
        shoriMOTO.Transaction = MOTOAC.BeginTransaction()
        Try
            shoriMOTO.CommandText = SQLTX
            CHK = shoriMOTO.ExecuteNonQuery()
            shoriMOTO.Transaction.Commit()

            Return "0 成功"

        Catch ex As Exception

            shoriMOTO.Transaction.Rollback()
            AC_SAVE_MOTOAC_SQL = "1 失敗"
            If CRTSTR <> "" Then
                MsgBox("異常が発生し中止しました。", MsgBoxStyle.Critical, CRTSTR)
            End If
        Finally
            shoriMOTO.Dispose()
            MOTOAC.Close()

        End Try

    End Function

    ''' <summary>
    ''' Runs up to three statements in one transaction. SQLTX2 and SQLTX3 are skipped when empty,
    ''' and any failure rolls all of them back, so they commit together or not at all. CHK ends with
    ''' the row count of the last statement run.
    ''' </summary>
    Function AC_SAVE_MOTOAC_SQL_W(ByVal SQLTX1 As String, ByVal SQLTX2 As String, ByVal SQLTX3 As String, ByVal CRTSTR As String) As String
        '（自院システム）ＳＱＬ更新
        If CRTSTR = "*" Then
            CRTSTR = PROGRAM_GRA
        End If

        MOTOAC.Open()
        Dim shoriMOTO As SqlClient.SqlCommand = MOTOAC.CreateCommand
        shoriMOTO.Transaction = MOTOAC.BeginTransaction()
        Try
            shoriMOTO.CommandText = SQLTX1
            CHK = shoriMOTO.ExecuteNonQuery()

            If SQLTX2 <> "" Then
                shoriMOTO.CommandText = SQLTX2
                CHK = shoriMOTO.ExecuteNonQuery()
            End If
            If SQLTX3 <> "" Then
                shoriMOTO.CommandText = SQLTX3
                CHK = shoriMOTO.ExecuteNonQuery()

            End If

            shoriMOTO.Transaction.Commit()

            Return "0 成功"

        Catch ex As Exception

            shoriMOTO.Transaction.Rollback()
            AC_SAVE_MOTOAC_SQL_W = "1 失敗"
            If CRTSTR <> "" Then
                MsgBox("異常が発生し中止しました。", MsgBoxStyle.Critical, CRTSTR)
            End If
        Finally
            shoriMOTO.Dispose()
            MOTOAC.Close()

        End Try

    End Function

    ''' <summary>
    ''' Finds the lowest postal record whose 郵便番号 starts with SATI, then splits the address in
    ''' TX_BSYO when it contains that record's place names. An empty SATI leaves every field
    ''' unchanged.
    ''' </summary>
    Private Sub UBINAC_SATI(ByVal STAIL As String, ByVal SATI As String)
        Dim D2SET As System.Data.DataSet
        Dim SQLtext As String 'SQL文
        Dim SQLDA As SqlDataAdapter
        Dim WSATI As String

        If SATI = "" Then
            Exit Sub
        End If

        D2SET = New DataSet("郵便")


        UBINAC.Open()
        ' Closed even when the query fails, so the next lookup can open it again.
        Try
            WSATI = "SELECT TOP 1 * FROM 郵便 WHERE 郵便番号 LIKE @SATI"
            SQLtext = WSATI + " ORDER BY 郵便番号 ASC;"
            D2SET.Clear()
            SQLDA = New SqlDataAdapter(SQLtext, UBINAC)
            ' "*" becomes the SQL wildcard "%" and a trailing "%" makes it a prefix match: "123*5"
            ' searches "123%5%".
            SQLDA.SelectCommand.Parameters.AddWithValue("@SATI", SATI.Replace("*", "%") + "%")
            SQLDA.Fill(D2SET, "郵便")
        Finally
            UBINAC.Close()
        End Try

        Dim WJUS As String
        Dim HENKAT As String
        Dim WJUS1 As String
        Dim WJUS2 As String
        Dim WJUS3 As String

        WJUS = TX_BSYO.Text
        HENKAT = ""
        WJUS1 = ""
        WJUS2 = ""
        WJUS3 = ""
        ' TX_BSYO00 defaults to the whole address, and TX_BSYO01 is left as it was unless the
        ' record's text is found.
        TX_BSYO00.Text = TX_BSYO.Text
        If D2SET.Tables("郵便").Rows.Count <> 0 Then


            WJUS1 = D2SET.Tables("郵便").Rows(0).Item(1).ToString & D2SET.Tables("郵便").Rows(0).Item(2).ToString '郵便1＆郵便2
            WJUS2 = D2SET.Tables("郵便").Rows(0).Item(3).ToString
            ' The notes are stripped so the record text can match an address that doesn't carry
            ' them.
            WJUS2 = Replace(WJUS2, "（その他）", "") '（その他）を削除
            WJUS2 = Replace(WJUS2, "（次のビルを除く）", "") '（次のビルを除く）を削除

            WJUS3 = WJUS1 & WJUS2

            If InStr(WJUS, WJUS3) <> 0 Then
                ' Every occurrence is removed, leaving the detail. "A県B市C町1-2" with WJUS1 "A県B市"
                ' and WJUS2 "C町" gives TX_BSYO00 "A県B市" and TX_BSYO01 "C町1-2".
                HENKAT = Replace(WJUS, WJUS3, "")
                TX_BSYO00.Text = WJUS1
                TX_BSYO01.Text = WJUS2 & HENKAT
            End If


        End If

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Resets the counters and clears the lists, even when the file is absent. If FILEARU reports
    ''' the file, it loads it and has MakeTree build a new root node from the document element, then
    ''' puts it in a cleared TreeView1. A malformed file makes Load throw to the caller.
    ''' </summary>
    Public Function XML_FIL_LOAD(ByVal TYP As Integer, ByVal XML_FILE As String) As String      'iniローデング

        Dim DOCXML As XmlDocument
        Dim NODEXML As XmlElement
        Dim TREE As TreeNode

        TOK_LST_XML = 0
        LST_MXL.Items.Clear()
        LST_MXL2.Items.Clear()
        LST_MXL3.Items.Clear()

        FUTAGO_LST_XML = 0
        NAMELST.Items.Clear()

        If FILEARU(XML_FILE) = True Then                                'マスターファイルあるか調査
            'マスターファイルがあるとき

            '.ｘｍｌファイルの読み込み
            DOCXML = New XmlDocument
            DOCXML.Load(XML_FILE)
            NODEXML = DOCXML.DocumentElement

            'TreeViewコントールの作成
            'TreeNodeの作成
            TREE = New TreeNode
            'TreeViewの要素をクリア
            TreeView1.Nodes.Clear()

            'MakeTree(ルート要素,例のTreeNode)
            MakeTree(NODEXML, TREE)

            'TreeViewコントロールに例のNODEを追加
            TreeView1.Nodes.Add(TREE)


            XML_FIL_LOAD = "0 成功"


            Return XML_FIL_LOAD
        Else
            'マスターファイルがないとき

            XML_FIL_LOAD = "1 失敗"
            Return XML_FIL_LOAD
        End If

    End Function

    ''' <summary>
    ''' Writes request files for the confirmation terminal into OQS_LUT_REQ as
    ''' <kind>siquc01req_<20-character id>.XML; the answer comes back under the same id. HO1SYU holds
    ''' one letter a request: "H" the qualification (OQS), "T" the checkup (TKK) and "Y" the medication
    ''' (YZK) documents for the months DEY00 to DEY01. "初期" always uses the id 20000000000000000000.
    ''' Returns "0 成功" or "1 失敗".
    ''' </summary>
    Public Function XML_FIL_SAVE(ByVal STAIL As String, ByVal TYP As Integer, ByVal CDKGO_0 As String, ByVal CDKGO_1 As String, ByVal CDKGO_2 As String, ByVal BNCDL_0 As String, ByVal BASDEY As String, ByVal CONSFLG As String, ByVal HO1SYU As String, ByVal DEY00 As String, ByVal DEY01 As String) As String
        Dim REQ_ID As String = "20000000000000000000"
        If STAIL <> "初期" Then
            ' Keeps 16 digits of the 17-digit timestamp, down to hundredths, and appends "0100"
            ' for 20 characters. A clock at 12:34:56.789 gives an id ending "123456780100".
            REQ_ID = Microsoft.VisualBasic.Left(Now.ToString("yyyyMMddHHmmssfff"), 16) & "0100"
        End If
        Dim KINDS() As String = {"H|OQS", "T|TKK", "Y|YZK"}
        Try
            For Each KIND As String In KINDS
                ' Only kinds whose letter appears in HO1SYU are written, so "HY" writes the OQS
                ' and YZK files.
                If InStr(HO1SYU, Microsoft.VisualBasic.Left(KIND, 1)) = 0 Then Continue For
                Dim XSET As New XmlWriterSettings With {.Indent = True, .Encoding = New System.Text.UTF8Encoding(False)}
                ' The path is plain concatenation, so OQS_LUT_REQ must end with a separator.
                ' Mid(KIND, 3) supplies the three-letter prefix of the file name, which is written
                ' as UTF-8 without a byte-order mark.
                Using XWR As XmlWriter = XmlWriter.Create(OQS_LUT_REQ & Mid(KIND, 3) & "siquc01req_" & REQ_ID & ".XML", XSET)
                    XWR.WriteStartElement("XmlMsg")
                    XWR.WriteStartElement("MessageHeader")
                    XWR.WriteElementString("ProcessExecutionTime", Now.ToString("yyyyMMddHHmmss"))
                    XWR.WriteElementString("QualificationConfirmationDate", Now.ToString("yyyyMMdd"))
                    ' "1" only when STAIL is "マイナンバー", otherwise "2".
                    XWR.WriteElementString("ReferenceClassification", If(STAIL = "マイナンバー", "1", "2"))
                    XWR.WriteElementString("CharacterCodeIdentifier", "0")
                    XWR.WriteEndElement()
                    XWR.WriteStartElement("MessageBody")
                    XWR.WriteElementString("InsurerNumber", CDKGO_0)
                    XWR.WriteElementString("InsuredCardSymbol", CDKGO_1)
                    XWR.WriteElementString("InsuredIdentificationNumber", CDKGO_2)
                    XWR.WriteElementString("InsuredBranchNumber", BNCDL_0)
                    XWR.WriteElementString("Birthdate", Replace(BASDEY, "/", ""))
                    XWR.WriteElementString("LimitApplicationCertificateRelatedConsFlg", CONSFLG)
                    ' Only the TKK and YZK requests carry a period; "yyyy/MM" becomes "yyyyMM".
                    If Mid(KIND, 3) <> "OQS" Then
                        XWR.WriteElementString("StartDate", Replace(DEY00, "/", ""))
                        XWR.WriteElementString("EndDate", Replace(DEY01, "/", ""))
                    End If
                    XWR.WriteEndElement()
                    XWR.WriteEndElement()
                End Using
            Next
            Return "0 成功"
        Catch ex As Exception
            Return "1 失敗"
        End Try
    End Function

End Class
