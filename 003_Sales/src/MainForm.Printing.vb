Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '印刷コンポーネント
    '****************************************************************
    '* 機能　：印刷を行います
    '* 備考　：
    '****************************************************************
    Private Sub PrintReportPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentOne.PrintPage
        ' Only the per-page template state under PrintControl changes between pages; HeaderTable,
        ' CompanyTable and Details are read-only here, and the paging position lives in the
        ' LineCursor and PageStartIndex fields, which persist across PrintPage calls.
        Dim g As Graphics
        Dim sCellValue As String = ""
        ' Declared outside the loops on purpose: after the Select, i tells whether every detail up
        ' to Details.Length - 1 was visited, which decides between the totals/last-page branch and
        ' HasMorePages = True.
        Dim i As Integer = 0

        Try
            '伝票印刷なのか、一覧印刷なのか？
            With Instance
                ' LineCursor doubles as mode and page number: 0 selects the list branch, 1 the
                ' slip's first page with the full header, and any higher value a continuation page
                ' numbered by that value.
                Select Case LineCursor

                    ' Nothing is written to the template in this branch.
                    Case 0 '一覧印刷
                        '何もしない。

                    Case 1 '伝票印刷

                        ' The slip's first page uses the ExtraReportFile1 template from the Report
                        ' folder under the startup path; continuation pages open DetailReportFile
                        ' instead.
                        .PrintControl.OpenFile(Application.StartupPath & "\Report\" & ExtraReportFile1)

                        '表題
                        .PrintControl.SetText("**表題", DocumentTitle)

                        '伝票番号
                        sCellValue = Format(Me.HeaderTable.Rows(0)("伝票番号"), "00000000") & "-" & CStr(LineCursor) & "/" & CStr(PageCount)
                        ' The slip number is zero-padded to eight digits and followed by the
                        ' current page and the total, so number 123 on page 1 of 3 prints as
                        ' "00000123-1/3".
                        .PrintControl.SetText("**伝票番号", sCellValue)

                        '出力日付
                        If IsDate(Me.HeaderTable.Rows(0)("日付")) Then
                            ' A date that IsDate rejects prints as an empty field rather than
                            ' raising an error.
                            sCellValue = Format(Me.HeaderTable.Rows(0)("日付"), "yyyy/MM/dd")
                        Else
                            sCellValue = ""
                        End If
                        .PrintControl.SetText("**出力日", sCellValue)

                        '納品先名
                        If Not IsDBNull(Me.HeaderTable.Rows(0)("納品先名")) Then
                            ' The delivery name with 敬称2 replaces the customer name with 敬称 only
                            ' when 納品先名 is non-null, non-empty and CustomerTitleMode is 2; every
                            ' other case, including a null delivery name, falls back to 得意先名 and
                            ' 敬称.
                            If Me.HeaderTable.Rows(0)("納品先名") <> "" And CustomerTitleMode = 2 Then
                                sCellValue = CStr(Me.HeaderTable.Rows(0)("納品先名"))
                                ' A value beginning with an apostrophe gets a second one in front,
                                ' so "'ABC" is passed as "''ABC"; the same doubling is applied to
                                ' every 得意先名 path and to 件名.
                                If Strings.Left(sCellValue, 1) = "'" Then
                                    sCellValue = "'" & sCellValue
                                End If
                                .PrintControl.SetText("**得意先名", sCellValue)

                                sCellValue = CStr(Me.HeaderTable.Rows(0)("敬称2"))
                                .PrintControl.SetText("**敬称", sCellValue)
                            Else
                                sCellValue = CStr(Me.HeaderTable.Rows(0)("得意先名"))
                                If Strings.Left(sCellValue, 1) = "'" Then
                                    sCellValue = "'" & sCellValue
                                End If
                                .PrintControl.SetText("**得意先名", sCellValue)

                                sCellValue = CStr(Me.HeaderTable.Rows(0)("敬称"))
                                .PrintControl.SetText("**敬称", sCellValue)
                            End If
                        Else
                            sCellValue = CStr(Me.HeaderTable.Rows(0)("得意先名"))
                            If Strings.Left(sCellValue, 1) = "'" Then
                                sCellValue = "'" & sCellValue
                            End If
                            .PrintControl.SetText("**得意先名", sCellValue)

                            sCellValue = CStr(Me.HeaderTable.Rows(0)("敬称"))
                            .PrintControl.SetText("**敬称", sCellValue)
                        End If

                        '件名
                        sCellValue = CStr(Me.HeaderTable.Rows(0)("件名"))
                        If Strings.Left(sCellValue, 1) = "'" Then
                            sCellValue = "'" & sCellValue
                        End If
                        .PrintControl.SetText("**件名", sCellValue)

                        ' The four delivery and validity fields are filled only for DocumentType
                        ' 1; other document types leave those template labels untouched.
                        If DocumentType = 1 Then

                            '受渡期日
                            sCellValue = CStr(Me.HeaderTable.Rows(0)("受渡期日"))
                            .PrintControl.SetText("**受渡期日", sCellValue)

                            '受渡場所
                            sCellValue = CStr(Me.HeaderTable.Rows(0)("受渡場所"))
                            .PrintControl.SetText("**受渡場所", sCellValue)

                            '取引方法
                            sCellValue = CStr(Me.HeaderTable.Rows(0)("取引方法"))
                            .PrintControl.SetText("**取引方法", sCellValue)

                            '有効期限
                            sCellValue = CStr(Me.HeaderTable.Rows(0)("有効期限"))
                            .PrintControl.SetText("**有効期限", sCellValue)

                        End If
                        '合計金額
                        If ReportKind = 1 Then
                            '合計金額
                            sCellValue = "￥　" & StrConv(Format(Me.HeaderTable.Rows(0)("合計金額"), "#,##0"), VbStrConv.Wide)
                            .PrintControl.SetText("**合計金額", sCellValue)
                        End If


                        '自社名
                        If IsDBNull(Me.CompanyTable.Rows(0)("自社名")) Then
                            sCellValue = ""
                        Else
                            sCellValue = CStr(Me.CompanyTable.Rows(0)("自社名"))
                        End If
                        .PrintControl.SetText("**自社名", sCellValue)
                        ' sCellValue is cleared here because the company block below is built by
                        ' appending to it, starting with the representative name.
                        sCellValue = ""

                        '代表者名
                        If IsDBNull(Me.CompanyTable.Rows(0)("代表者名")) Then
                            ' Appending an empty string leaves the value unchanged, so a null
                            ' column simply contributes nothing to the block.
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("代表者名") <> "" Then
                                sCellValue = CStr(Me.CompanyTable.Rows(0)("代表者名"))
                            End If
                        End If

                        '郵便番号
                        If IsDBNull(Me.CompanyTable.Rows(0)("郵便番号")) Then
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("郵便番号") <> "" Then
                                If sCellValue <> "" Then
                                    ' A seven-character postal code is split 3-4 with a hyphen, so
                                    ' "1234567" becomes "123-4567"; any other length is printed as
                                    ' stored.
                                    If Me.CompanyTable.Rows(0)("郵便番号").ToString.Length = 7 Then
                                        sCellValue += vbCrLf & Strings.Left(Me.CompanyTable.Rows(0)("郵便番号"), 3) & "-" & Strings.Right(Me.CompanyTable.Rows(0)("郵便番号"), 4)
                                    Else
                                        sCellValue += vbCrLf & Me.CompanyTable.Rows(0)("郵便番号")
                                    End If
                                Else
                                    If Me.CompanyTable.Rows(0)("郵便番号").ToString.Length = 7 Then
                                        ' Even when no representative name precedes it, the postal
                                        ' code is prefixed with a line break, so in that case the
                                        ' block begins with an empty line.
                                        sCellValue = vbCrLf & Strings.Left(Me.CompanyTable.Rows(0)("郵便番号"), 3) & "-" & Strings.Right(Me.CompanyTable.Rows(0)("郵便番号"), 4)
                                    Else
                                        sCellValue = vbCrLf & Me.CompanyTable.Rows(0)("郵便番号")
                                    End If
                                End If
                            End If
                        End If

                        '住所1
                        If IsDBNull(Me.CompanyTable.Rows(0)("住所1")) Then
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("住所1") <> "" Then
                                If sCellValue <> "" Then
                                    ' Each later part is joined with CRLF only when something is
                                    ' already in the block; the first non-empty part starts the
                                    ' block without a leading break.
                                    sCellValue += vbCrLf & Me.CompanyTable.Rows(0)("住所1")
                                Else
                                    sCellValue = CStr(Me.CompanyTable.Rows(0)("住所1"))
                                End If
                            End If
                        End If

                        '住所2
                        If IsDBNull(Me.CompanyTable.Rows(0)("住所2")) Then
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("住所2") <> "" Then
                                If sCellValue <> "" Then
                                    sCellValue += vbCrLf & Me.CompanyTable.Rows(0)("住所2")
                                Else
                                    sCellValue = CStr(Me.CompanyTable.Rows(0)("住所2"))
                                End If
                            End If
                        End If

                        '電話番号
                        If IsDBNull(Me.CompanyTable.Rows(0)("TEL")) Then
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("TEL") <> "" Then
                                If sCellValue <> "" Then
                                    ' Telephone and fax get "TEL:" and "FAX:" prefixes and follow
                                    ' the same join rule as the address lines.
                                    sCellValue += vbCrLf & "TEL:" & Me.CompanyTable.Rows(0)("TEL")
                                Else
                                    sCellValue = CStr("TEL:" & Me.CompanyTable.Rows(0)("TEL"))
                                End If
                            End If
                        End If

                        'ファックス
                        If IsDBNull(Me.CompanyTable.Rows(0)("FAX")) Then
                            sCellValue += ""
                        Else
                            If Me.CompanyTable.Rows(0)("FAX") <> "" Then
                                If sCellValue <> "" Then
                                    sCellValue += vbCrLf & "FAX:" & Me.CompanyTable.Rows(0)("FAX")
                                Else
                                    sCellValue = CStr("FAX:" & Me.CompanyTable.Rows(0)("FAX"))
                                End If
                            End If
                        End If

                        ' The whole company block, up to six lines, goes into one template label,
                        ' so the template field must allow multi-line text.
                        .PrintControl.SetText("**代表者名以下", sCellValue)

                        '備考1
                        sCellValue = CStr(Me.HeaderTable.Rows(0)("備考1"))
                        .PrintControl.SetText("**備考1", sCellValue)

                        '備考2
                        sCellValue = CStr(Me.HeaderTable.Rows(0)("備考2"))
                        .PrintControl.SetText("**備考2", sCellValue)

                        '備考3
                        sCellValue = CStr(Me.HeaderTable.Rows(0)("備考3"))
                        .PrintControl.SetText("**備考3", sCellValue)

                        '備考4
                        sCellValue = CStr(Me.HeaderTable.Rows(0)("備考4"))
                        .PrintControl.SetText("**備考4", sCellValue)

                        If DocumentType = 3 Then
                            ' A null 振込先 gives an empty string; otherwise the prefix is added. IIf
                            ' evaluates both arguments either way.
                            sCellValue = IIf(IsDBNull(Me.CompanyTable.Rows(0)("振込先")), "", ("振込先 : " & Me.CompanyTable.Rows(0)("振込先")))
                            ' An empty 振込先 would leave only the bare prefix, so in that case the
                            ' label is not set at all; a null column still sets it to an empty
                            ' text.
                            If sCellValue <> "振込先 : " Then
                                .PrintControl.SetText("**振込先", sCellValue)
                            End If
                        End If

                        '「明細部」テーブル上の明細の印刷処理
                        For i = PageStartIndex To Details.Length - 1
                            ' With exactly one detail, i is pushed to Details.Length and
                            ' LineCursor is advanced before any cell is written, so the check
                            ' after the Select takes the last-page branch.
                            If Details.Length - 1 = 0 Then
                                i = i + 1
                                LineCursor = LineCursor + 1
                                Exit For
                            End If
                            ' Sequence holds the page number each detail belongs to. The first
                            ' detail whose page is beyond the current one ends this page; its
                            ' index is saved so the next PrintPage call resumes there. For
                            ' example, with Sequence values 1,1,2, page 1 prints indexes 0 and 1
                            ' and stops at index 2 with LineCursor 2.
                            If LineCursor < Details(i).Sequence Then
                                PageStartIndex = i
                                LineCursor = LineCursor + 1
                                Exit For
                            Else

                                ' Details(i).Quantity is used as the row of the 明細部 table, and the
                                ' column numbers 0 to 5 fix which field lands in which template
                                ' column.
                                sCellValue = Details(i).Code
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 0, sCellValue)

                                '数量
                                sCellValue = Details(i).Title
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 1, sCellValue)

                                '単価
                                sCellValue = Details(i).Name
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 2, sCellValue)

                                '金額
                                sCellValue = Details(i).Address
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 3, sCellValue)

                                ' Columns 4 and 5 are filled only when ReportKind is 1; otherwise
                                ' those template cells keep whatever the template holds.
                                If ReportKind = 1 Then
                                    sCellValue = Details(i).Phone
                                    .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 4, sCellValue)

                                    '備考
                                    sCellValue = Details(i).Remarks
                                    .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 5, sCellValue)
                                End If

                            End If
                        Next

                    Case Else '明細ページ

                        ' Continuation pages carry only the title, slip number and date, then
                        ' resume the detail loop at PageStartIndex.
                        .PrintControl.OpenFile(Application.StartupPath & "\Report\" & DetailReportFile)

                        '表題
                        .PrintControl.SetText("**表題", DocumentTitle)

                        '伝票番号
                        sCellValue = Format(Me.HeaderTable.Rows(0)("伝票番号"), "00000000") & "-" & CStr(LineCursor) & "/" & CStr(PageCount)
                        .PrintControl.SetText("**伝票番号", sCellValue)

                        '出力日付
                        If IsDate(Me.HeaderTable.Rows(0)("日付")) Then
                            sCellValue = Format(Me.HeaderTable.Rows(0)("日付"), "yyyy/MM/dd")
                        Else
                            sCellValue = ""
                        End If
                        .PrintControl.SetText("**出力日", sCellValue)

                        '「明細部」テーブル上の明細の印刷処理
                        For i = PageStartIndex To Details.Length - 1

                            ' Unlike the first-page loop, there is no single-detail special case
                            ' here, so every detail on this page is written before the loop ends.
                            If LineCursor < Details(i).Sequence Then
                                PageStartIndex = i
                                LineCursor = LineCursor + 1
                                Exit For
                            End If

                            sCellValue = Details(i).Code
                            .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 0, sCellValue)

                            '数量
                            sCellValue = Details(i).Title
                            .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 1, sCellValue)

                            '単価
                            sCellValue = Details(i).Name
                            .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 2, sCellValue)

                            '金額
                            sCellValue = Details(i).Address
                            .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 3, sCellValue)

                            If ReportKind = 1 Then
                                sCellValue = Details(i).Phone
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 4, sCellValue)

                                '備考
                                sCellValue = Details(i).Remarks
                                .PrintControl.SetTableCellText("明細部", Details(i).Quantity, 5, sCellValue)
                            End If


                        Next

                End Select

                ' A VB For loop that runs to completion leaves its counter at the end value plus
                ' one, so i equals Details.Length only when no detail stopped the page early. An
                ' empty Details also lands here, because i takes the start value 0 before the loop
                ' test fails.
                If i = Details.Length Then

                    '合計部
                    If ReportKind = 1 Then
                        sCellValue = Format(Me.HeaderTable.Rows(0)("小計"), "#,##0") & " "
                        ' The totals table is filled only on the final page and only for
                        ' ReportKind 1; each amount gets a trailing space after thousands
                        ' formatting.
                        .PrintControl.SetTableCellText("合計部", 0, 1, sCellValue)

                        sCellValue = Format(Me.HeaderTable.Rows(0)("消費税"), "#,##0") & " "
                        .PrintControl.SetTableCellText("合計部", 1, 1, sCellValue)

                        sCellValue = Format(Me.HeaderTable.Rows(0)("合計金額"), "#,##0") & " "
                        .PrintControl.SetTableCellText("合計部", 2, 1, sCellValue)
                    End If

                    '最終ページ
                    PageStartIndex = 0
                    '次の行を印刷するための設定を行なう
                    If PageIndex = 1 Then
                        ' Resetting PageStartIndex and LineCursor readies the shared fields for
                        ' the next print run: PageIndex 1 restores the list mode (0), anything
                        ' else the slip first-page mode (1).
                        LineCursor = 0
                    Else
                        LineCursor = 1
                    End If

                    ' False tells the print controller this was the last page; True makes it raise
                    ' PrintPage again with the saved PageStartIndex and LineCursor.
                    e.HasMorePages = False
                Else

                    '次のページがあり
                    e.HasMorePages = True
                End If

                ' The sample watermark is only drawn when DocumentType is not 1 and IsLicensed is
                ' False.
                If DocumentType <> 1 Then

                    If IsLicensed = False Then
                        '透かし文字（見本）を挿入する
                        Dim pen As New Pen(Color.FromArgb(128, Color.Red), 12)
                        ' The half-transparent red frame and the blue text are painted onto the
                        ' page Graphics before PrintControl.PrintPage renders the template onto
                        ' the same Graphics.
                        e.Graphics.DrawRectangle(pen, New Rectangle(60, 40, 260, 60))
                        pen.Dispose()

                        Dim sb As SolidBrush
                        sb = New SolidBrush(Color.FromArgb(128, Color.Blue))
                        Dim sf As Font = New Font("Arial", 30)
                        ' Drawn as an outline: Mono's printer Graphics places drawn text wrongly (the preview
                        ' is right) but outlines as it places shapes. A print page counts 1/100 inch.
                        Using mark As New Drawing2D.GraphicsPath
                            ' The font size is converted from points to the page unit by
                            ' multiplying by 100/72, so 30 pt gives about 41.7 hundredths of an
                            ' inch for the outline's em size.
                            mark.AddString("SAMPLE", sf.FontFamily, sf.Style, sf.SizeInPoints * 100 / 72, New PointF(95, 50), StringFormat.GenericDefault)
                            e.Graphics.FillPath(sb, mark)
                        End Using

                    End If
                End If

                ' Rendering the filled template is the last step, after all labels, cells and the
                ' watermark have been set for this page.
                g = e.Graphics
                .PrintControl.PrintPage(g)

            End With

        Catch ex As Exception
            ' Any exception is reported in a message box. If it happens before HasMorePages is
            ' assigned, the property keeps its default False and the job ends after this page.
            MessageBox.Show(ex.Message)

        End Try


    End Sub
    '****************************************************************
    '* 機能　：印刷ダイアログで印刷ボタンを押下した際の処理を行います。
    '* 備考　：
    '****************************************************************
    Private Sub OnPrintRequested(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Print_Etc.Click

        ' i counts the installed printers; only a zero count matters, and each name is also
        ' written to the console.
        Dim i As Integer = 0
        Dim str As String
        Dim tmpString1 As String = ""

        '使用可能なプリンターの列挙
        For Each str In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            i = i + 1
            Console.WriteLine(str)
        Next

        ' With no installed printer, the handler stops before any report form or preview is
        ' touched.
        If i = 0 Then
            MsgBox("使用可能なプリンターを取得できませんでした。" & vbCrLf & vbCrLf & _
                   "印刷処理を終了します。", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, _
                   "印刷時エラー")
            Exit Sub
        End If

        If ActiveMdiChild Is Nothing Then Exit Sub
        ' The report is chosen by the Name of the active MDI child, so a renamed form would
        ' silently match no case.
        Select Case ActiveMdiChild.Name

            '印刷処理（得意先別売上集計）

            Case "frm_S01_TokuisakiUriSum_1"

                ' Four summary screens print through their own form's Instance.PrintReport; only
                ' the two master detail screens are printed from this form.
                CustomerSalesSumForm.Instance.PrintReport()

            '印刷処理（日別売上集計）

            Case "frm_S11_DayUriSum_1"

                DailySalesSummaryForm.Instance.PrintReport()

            '印刷処理（日別伝票売上集計）

            Case "frm_S12_DayDenpyoUriSum_1"

                DailySlipSalesSummaryForm.Instance.PrintReport()

            '印刷処理（入金明細）

            Case "frm_41_NyukinDetail"

                PaymentDetailsForm.Instance.PrintReport()

            '印刷処理（得意先マスタ明細印刷）
            Case "frm_M02_TokuisakiDetails"

                ' ReportFileName is set before the query and preview, which lets later printing of
                ' PrintDocumentTwo read it.
                Me.ReportFileName = "Report_MT01.rpr"
                Dim tmpString As String = ""
                Dim wTokuisaki As CustomerDetailsForm
                ' This assignment relies on the child named frm_M02_TokuisakiDetails being a
                ' CustomerDetailsForm; any other type would raise an invalid cast here.
                wTokuisaki = ActiveMdiChild

                ' FilterDescription is only a readable summary of the search fields; the query
                ' itself uses the child form's FilterClause.
                If wTokuisaki.CodeFromTextBox.Text <> "" Then
                    tmpString = "得意先コード >= " & wTokuisaki.CodeFromTextBox.Text
                End If

                If wTokuisaki.CodeToTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        ' When both bounds are given, the range form replaces the ">=" text, so
                        ' "100" and "200" give "得意先コード：100～200"; a lone upper bound gives "得意先コード
                        ' <= 200".
                        tmpString = "得意先コード：" & wTokuisaki.CodeFromTextBox.Text & "～" & wTokuisaki.CodeToTextBox.Text
                    Else
                        tmpString = "得意先コード <= " & wTokuisaki.CodeToTextBox.Text
                    End If

                End If

                ' The name condition is appended after a space on the same line, while the address
                ' condition below starts a new line.
                If wTokuisaki.NameTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        tmpString = tmpString & " 得意先名：'" & wTokuisaki.NameTextBox.Text & "'を含む"
                    Else
                        tmpString = "得意先名：'" & wTokuisaki.NameTextBox.Text & "'を含む"
                    End If
                End If

                If wTokuisaki.AddressTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        tmpString = tmpString & vbCrLf & " 住所：'" & wTokuisaki.AddressTextBox.Text & "'を含む"
                    Else
                        tmpString = "住所：'" & wTokuisaki.AddressTextBox.Text & "'を含む"
                    End If
                End If

                Me.FilterDescription = tmpString

                ' FilterClause comes ready-made from the child form and is inserted into the SQL
                ' text as is, after WHERE.
                Me.FilterClause = wTokuisaki.FilterClause

                tmpString1 = "SELECT " & vbCrLf
                tmpString1 = tmpString1 & "TM.* " & vbCrLf
                tmpString1 = tmpString1 & "FROM TM_得意先 AS TM " & vbCrLf
                ' An empty FilterClause omits the WHERE clause, so all customers are selected,
                ' ordered by SEQ.
                If Me.FilterClause.Length > 0 Then tmpString1 = tmpString1 & "WHERE " & Me.FilterClause & " " & vbCrLf
                tmpString1 = tmpString1 & "ORDER BY " & vbCrLf
                tmpString1 = tmpString1 & "TM.SEQ ASC " & vbCrLf

                ' ResultTable is cleared before refilling so that rows from an earlier print do
                ' not carry over.
                Me.ResultTable.Rows.Clear()
                Utilities.DataHelpers.TryFillDataTable(Me.ResultTable, Me.DbConnection, tmpString1)

                ' No rows means no preview; the user gets no message in this case.
                If Me.ResultTable.Rows.Count = 0 Then Exit Sub

                ' LineCursor and PageStartIndex are shared paging fields, reset here so printing
                ' starts on page 1 at the first row.
                Me.LineCursor = 1
                Me.PageStartIndex = 0

                Using wfrm_Report As New ReportPreviewForm

                    ' The preview renders PrintDocumentTwo, whose BeginPrint and QueryPageSettings
                    ' handlers below force landscape; the Using block disposes the dialog once it
                    ' is closed.
                    wfrm_Report.Document = Me.PrintDocumentTwo
                    wfrm_Report.WindowState = FormWindowState.Maximized

                    Call wfrm_Report.ShowDialog(Me)
                End Using

            '印刷処理（商品マスタ明細印刷）
            Case "frm_M03_ItemDetails"

                ' The item master follows the same pattern as the customer master with its own
                ' template, code, name and JAN code fields.
                Me.ReportFileName = "Report_MS01.rpr"
                Dim tmpString As String = ""
                Dim wShouhin As ItemDetailsForm
                wShouhin = ActiveMdiChild

                ' An empty From or To field leaves that bound out of the description, mirroring
                ' the customer case.
                If wShouhin.CodeFromTextBox.Text <> "" Then
                    tmpString = "商品コード >= " & wShouhin.CodeFromTextBox.Text
                End If

                If wShouhin.CodeToTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        tmpString = "商品コード：" & wShouhin.CodeFromTextBox.Text & "～" & wShouhin.CodeToTextBox.Text
                    Else
                        tmpString = "商品コード <= " & wShouhin.CodeToTextBox.Text
                    End If

                End If

                If wShouhin.NameTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        tmpString = tmpString & " 商品名：'" & wShouhin.NameTextBox.Text & "'を含む"
                    Else
                        tmpString = "商品名：'" & wShouhin.NameTextBox.Text & "'を含む"
                    End If
                End If

                ' The JAN code condition goes on a new line like the address condition.
                If wShouhin.JanCodeTextBox.Text <> "" Then
                    If tmpString <> "" Then
                        tmpString = tmpString & vbCrLf & " JANコード：'" & wShouhin.JanCodeTextBox.Text & "'を含む"
                    Else
                        tmpString = "JANコード：'" & wShouhin.JanCodeTextBox.Text & "'を含む"
                    End If
                End If

                Me.FilterDescription = tmpString

                ' As with customers, the SQL uses the child form's FilterClause, not the
                ' description text.
                Me.FilterClause = wShouhin.FilterClause

                tmpString1 = "SELECT " & vbCrLf
                tmpString1 = tmpString1 & "TM.* " & vbCrLf
                tmpString1 = tmpString1 & "FROM TM_商品 AS TM " & vbCrLf
                If Me.FilterClause.Length > 0 Then tmpString1 = tmpString1 & "WHERE " & Me.FilterClause & " " & vbCrLf
                tmpString1 = tmpString1 & "ORDER BY " & vbCrLf
                tmpString1 = tmpString1 & "TM.商品コード ASC " & vbCrLf

                Me.ResultTable.Rows.Clear()
                Utilities.DataHelpers.TryFillDataTable(Me.ResultTable, Me.DbConnection, tmpString1)

                ' The result is ordered by 商品コード, and an empty result ends the handler without a
                ' preview.
                If Me.ResultTable.Rows.Count = 0 Then Exit Sub

                Me.LineCursor = 1
                Me.PageStartIndex = 0

                Using wfrm_Report As New ReportPreviewForm

                    ' Item master pages are produced by PrintDocumentThree, which has no handlers
                    ' in this file.
                    wfrm_Report.Document = Me.PrintDocumentThree
                    wfrm_Report.WindowState = FormWindowState.Maximized

                    Call wfrm_Report.ShowDialog(Me)
                End Using


        End Select

    End Sub


    Private Sub CustomerListBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocumentTwo.BeginPrint
        ' BeginPrint runs once per print run, including each preview render, so the start time and
        ' PageNumber2 are reset every time.
        PrintStartTime = DateTime.Now
        ' Mono's printer takes the page orientation from DefaultPageSettings only, not from
        ' QueryPageSettings (SetLandscape).
        PrintDocumentTwo.DefaultPageSettings.Landscape = True

        ' Restarting PageNumber2 at 0 keeps page numbering from continuing where an earlier
        ' preview or print stopped.
        PageNumber2 = 0
    End Sub

    Private Sub SetLandscape(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocumentTwo.QueryPageSettings

        ' Landscape is also requested for each page through QueryPageSettings, which covers
        ' printing paths that read per-page settings rather than DefaultPageSettings.
        e.PageSettings.Landscape = True

    End Sub


End Class
