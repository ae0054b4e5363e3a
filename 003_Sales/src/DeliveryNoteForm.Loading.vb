' Loads one slip, kept in temporary tables, into this form: the header row from TT_伝票H fills the
' text boxes and combos, and the detail rows from TT_伝票M fill Details_List1. Both queries are
' keyed by the same DenpyoKbn and DenpyoNo values. While reading the header it sets the
' _quantityFormat field, and the detail loop later uses that field to format quantities. Created
' and updated dates are also kept in fields and shown in MainForm's status labels. After all
' detail rows are written, GetTotalKingaku is called and IsEditing and IsConfirmed are set to
' False.
Partial Public Class DeliveryNoteForm
    Inherits Form

    '======
    '親フォーム変数

    '----------------------------------------------------------------------
    '説明:テンポラリーテーブルから伝票を読み込み画面に表示する
    '引数:なし
    '----------------------------------------------------------------------
    Private Sub LoadSlip()

        '::伝票DB
        Dim lc_Soeji As Integer
        Dim lc_TThTB, TThTB As DataTable
        Dim lx1 As Integer = 0
        Dim lc_TTm_TB As DataTable

        Dim lc_SQL_Jis As String
        Dim lc_wkstr As String = ""

        ''------------
        '' 初期設定
        ''------------
        lc_TThTB = New DataTable
        lc_Soeji = 0
        TThTB = New DataTable()
        lc_TTm_TB = New DataTable()

        ''------------
        '' 伝票H SELECT
        ''------------

        ' テンポラリーテーブルからデータを取得
        lc_SQL_Jis = "SELECT * " & vbCrLf
        lc_SQL_Jis = lc_SQL_Jis & "FROM TT_伝票H AS TTH " & vbCrLf
        ' The header is chosen by slip type and slip number. The detail query below uses the same
        ' two values, so header and details always describe the same slip.
        lc_SQL_Jis = lc_SQL_Jis & "WHERE" & " TTH.伝票種=" & DenpyoKbn & " AND" & " TTH.伝票番号=" & DenpyoNo & vbCrLf

        Utilities.DataHelpers.TryFillDataTable(TThTB, _connectionString, lc_SQL_Jis)

        ' それぞれの値に仮置き
        txt_DenpyoNo.Text = TThTB.Rows(0)("伝票番号")
        txt_DenpyoNo_OLD.Text = TThTB.Rows(0)("伝票番号")
        dtp_DenpyoDate.Value = TThTB.Rows(0)("日付")
        ' Null becomes blank; otherwise the code is padded to six digits, so a value of 42 shows
        ' as "000042".
        txt_TokuisakiCode.Text = IIf(IsDBNull(TThTB.Rows(0)("得意先コード")) = True, "", Format(TThTB.Rows(0)("得意先コード"), "000000"))
        txt_TokuisakiName.Text = IIf(IsDBNull(TThTB.Rows(0)("得意先名")) = True, "", TThTB.Rows(0)("得意先名"))
        cmb_Keisyo.Text = IIf(IsDBNull(TThTB.Rows(0)("敬称")) = True, "", TThTB.Rows(0)("敬称"))

        ' The delivery code shows blank in three cases: it is null, it is not numeric, or it is
        ' numeric zero. Only a non-zero number is padded, for example 7 becomes "000007".
        Select Case IsDBNull(TThTB.Rows(0)("納品先コード"))
            Case True
                txt_NouhinsakiCode.Text = ""
            Case Else

                Select Case IsNumeric(TThTB.Rows(0)("納品先コード"))
                    Case True

                        Select Case (CLng(TThTB.Rows(0)("納品先コード")) = 0)
                            Case True
                                txt_NouhinsakiCode.Text = ""
                            Case Else
                                txt_NouhinsakiCode.Text = Format(TThTB.Rows(0)("納品先コード"), "000000")
                        End Select

                    Case Else
                        txt_NouhinsakiCode.Text = ""
                End Select
        End Select

        txt_NouhinsakiName.Text = IIf(IsDBNull(TThTB.Rows(0)("納品先名")) = True, "", TThTB.Rows(0)("納品先名"))
        cmb_Keisyo2.Text = IIf(IsDBNull(TThTB.Rows(0)("敬称2")) = True, "", TThTB.Rows(0)("敬称2"))
        txt_Title.Text = IIf(IsDBNull(TThTB.Rows(0)("件名")) = True, "", TThTB.Rows(0)("件名"))
        txt_Kigen.Text = IIf(IsDBNull(TThTB.Rows(0)("有効期限")) = True, "", TThTB.Rows(0)("有効期限"))
        txt_Nouki.Text = IIf(IsDBNull(TThTB.Rows(0)("受渡期日")) = True, "", TThTB.Rows(0)("受渡期日"))
        txt_Place.Text = IIf(IsDBNull(TThTB.Rows(0)("受渡場所")) = True, "", TThTB.Rows(0)("受渡場所"))
        txt_How.Text = IIf(IsDBNull(TThTB.Rows(0)("取引方法")) = True, "", TThTB.Rows(0)("取引方法"))

        ' Null and 0 both select index 0, and 1 selects index 1. Any other value assigns nothing,
        ' so the combo keeps whatever it already showed.
        Select Case IsDBNull(TThTB.Rows(0)("金額出力フラグ"))
            Case True
                cmb_Kingaku_Out.SelectedIndex = 0
            Case Else
                Select Case TThTB.Rows(0)("金額出力フラグ")
                    Case 0
                        cmb_Kingaku_Out.SelectedIndex = 0
                    Case 1
                        cmb_Kingaku_Out.SelectedIndex = 1
                End Select
        End Select

        '消費税表示
        Details_List1.ConsumptionTax = TThTB.Rows(0)("消費税計算")
        Details_List1.Zeiritu = TThTB.Rows(0)("消費税率")
        Details_List1.HowToCalc = TThTB.Rows(0)("消費税計算方法")

        '入金フラグ
        Select Case IsDBNull(TThTB.Rows(0)("入金フラグ"))
            Case True
                cmb_Nyukin.SelectedIndex = 0
            Case Else
                Select Case TThTB.Rows(0)("入金フラグ")
                    Case 0
                        cmb_Nyukin.SelectedIndex = 0
                    Case 1
                        cmb_Nyukin.SelectedIndex = 1
                End Select
        End Select

        '備考
        txt_Bikou1.Text = IIf(IsDBNull(TThTB.Rows(0)("備考1")) = True, "", TThTB.Rows(0)("備考1"))
        txt_Bikou2.Text = IIf(IsDBNull(TThTB.Rows(0)("備考2")) = True, "", TThTB.Rows(0)("備考2"))
        txt_Bikou3.Text = IIf(IsDBNull(TThTB.Rows(0)("備考3")) = True, "", TThTB.Rows(0)("備考3"))
        txt_Bikou4.Text = IIf(IsDBNull(TThTB.Rows(0)("備考4")) = True, "", TThTB.Rows(0)("備考4"))

        '数値の桁数(小数点)
        _quantityFormat = "#,##0"
        ' With 2 decimal places the format becomes "#,##0.00", so 1234.5 shows as "1,234.50". With
        ' null or 0 it stays "#,##0".
        Select Case IsDBNull(TThTB.Rows(0)("小数点以下桁数"))
            Case True
                lc_Soeji = 0
            Case Else
                lc_Soeji = TThTB.Rows(0)("小数点以下桁数")
        End Select

        Select Case lc_Soeji > 0
            Case True
                _quantityFormat = _quantityFormat & "." & StrDup(lc_Soeji, "0")
        End Select

        ' _quantityFormat must be built before the detail loop, because each quantity cell is
        ' formatted with it.
        Details_List1.SuryoFormat = _quantityFormat

        lc_wkstr = ""

        ' 登録日
        Select Case Not IsDBNull(TThTB.Rows(0)("追加日"))
            Case True

                ' 新形式に対応 日付にフォーマットをかける
                txt_AddNewDate.Text = Format(TThTB.Rows(0)("追加日"), "yyyy/MM/dd HH:mm:ss")

                ' 登録日　PC名
                txt_AddNewPC.Text = IIf(IsDBNull(TThTB.Rows(0)("追加PC名")) = True, "", TThTB.Rows(0)("追加PC名"))
                ' _addedDate and _addedPcName are only assigned when a created date exists.
                ' Without one they keep their earlier values.
                _addedDate = TThTB.Rows(0)("追加日")
                _addedPcName = txt_AddNewPC.Text

                ' The label shows the formatted date, then the trimmed PC name in parentheses, but
                ' only when that name is not blank.
                MainForm.Instance.ToolStripStatusLabel_R1.Text = "作成日:" & txt_AddNewDate.Text & " "
                Select Case (txt_AddNewPC.Text.Trim <> "")
                    Case True
                        MainForm.Instance.ToolStripStatusLabel_R1.Text = MainForm.Instance.ToolStripStatusLabel_R1.Text & "(" & txt_AddNewPC.Text.Trim & ") "
                End Select

            ' With no created date, both status labels are cleared. The updated-date block below
            ' then refills ToolStripStatusLabel_R2 if an updated date exists.
            Case Else
                MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
                MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
        End Select
        ' 更新日　PC名
        Select Case Not IsDBNull(TThTB.Rows(0)("更新日"))
            Case True

                ' 新形式に対応 日付にフォーマットをかける
                txt_UpdateDate.Text = Format(TThTB.Rows(0)("更新日"), "yyyy/MM/dd HH:mm:ss")

                txt_UpdatePC.Text = IIf(IsDBNull(TThTB.Rows(0)("更新PC名")) = True, "", TThTB.Rows(0)("更新PC名"))
                ' Like the created fields, _updatedDate and _updatedPcName are only assigned when
                ' an updated date exists.
                _updatedDate = TThTB.Rows(0)("更新日")
                _updatedPcName = txt_UpdatePC.Text
                MainForm.Instance.ToolStripStatusLabel_R2.Text = "更新日:" & txt_UpdateDate.Text & " "
                Select Case (txt_UpdatePC.Text.Trim <> "")
                    Case True
                        MainForm.Instance.ToolStripStatusLabel_R2.Text = MainForm.Instance.ToolStripStatusLabel_R2.Text & "(" & txt_UpdatePC.Text.Trim & ") "
                End Select
            Case Else
                MainForm.Instance.ToolStripStatusLabel_R2.Text = ""
        End Select

        'テンポラリーテーブルからデータを取得
        lc_SQL_Jis = "SELECT * " & vbCrLf
        lc_SQL_Jis = lc_SQL_Jis & "FROM TT_伝票M AS TTM " & vbCrLf
        ' The same keys as the header query are used. Ordering by 明細番号 writes rows in ascending
        ' line order.
        lc_SQL_Jis = lc_SQL_Jis & "WHERE" & " TTM.伝票種=" & DenpyoKbn & " AND" & " TTM.伝票番号=" & DenpyoNo & " " & vbCrLf
        lc_SQL_Jis = lc_SQL_Jis & "ORDER BY TTM.明細番号 ASC" & vbCrLf

        ' 明細を抽出
        Utilities.DataHelpers.TryFillDataTable(lc_TTm_TB, _connectionString, lc_SQL_Jis)

        For lx1 = 0 To lc_TTm_TB.Rows.Count - 1

            ' DetailText(項目番号)
            Details_List1.DetailText(1, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                IIf(IsDBNull(lc_TTm_TB.Rows(lx1)("項目番号")) = True, "", lc_TTm_TB.Rows(lx1)("項目番号"))

            ' DetailText(商品コード)
            Select Case IsDBNull(lc_TTm_TB.Rows(lx1)("商品コード"))
                Case True
                    Details_List1.DetailText(2, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = ""
                Case Else

                    Select Case IsNumeric(lc_TTm_TB.Rows(lx1)("商品コード"))
                        Case True
                            Details_List1.DetailText(2, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                                Format(CDbl(lc_TTm_TB.Rows(lx1)("商品コード")), "000000")

                        Case Else
                            Details_List1.DetailText(2, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = ""
                    End Select

            End Select

            ' DetailText(品名)
            Details_List1.DetailText(3, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                IIf(IsDBNull(lc_TTm_TB.Rows(lx1)("品名")) = True, "", lc_TTm_TB.Rows(lx1)("品名"))

            ' DetailText(数量)
            Select Case IsDBNull(lc_TTm_TB.Rows(lx1)("数量"))
                Case True
                    Details_List1.DetailText(4, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = ""
                Case Else

                    Select Case IsNumeric(lc_TTm_TB.Rows(lx1)("数量"))
                        Case True
                            Details_List1.DetailText(4, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                                Format(CDbl(lc_TTm_TB.Rows(lx1)("数量")), _quantityFormat)

                    End Select
            End Select

            ' DetailText(単位)
            Details_List1.DetailText(5, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                IIf(IsDBNull(lc_TTm_TB.Rows(lx1)("単位")) = True, "", lc_TTm_TB.Rows(lx1)("単位"))

            ' DetailText(単価)
            Select Case IsDBNull(lc_TTm_TB.Rows(lx1)("単価"))
                Case True
                    Details_List1.DetailText(6, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = ""
                Case Else

                    Select Case IsNumeric(lc_TTm_TB.Rows(lx1)("単価"))
                        Case True
                            Details_List1.DetailText(6, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                                Format(lc_TTm_TB.Rows(lx1)("単価"), "#,##0")
                    End Select
            End Select

            ' DetailText(金額)
            Select Case IsDBNull(lc_TTm_TB.Rows(lx1)("金額"))
                Case True
                    Details_List1.DetailText(7, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = ""
                Case Else

                    Select Case IsNumeric(lc_TTm_TB.Rows(lx1)("金額"))
                        Case True
                            Details_List1.DetailText(7, lc_TTm_TB.Rows(lx1)("明細番号") - 1) =
                                Format(lc_TTm_TB.Rows(lx1)("金額"), "#,##0")
                    End Select
            End Select

            ' DetailText(課税区分)
            Select Case lc_TTm_TB.Rows(lx1)("課税フラグ")
                Case 0
                    Details_List1.DetailText(8, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = "外税"
                Case 1
                    Details_List1.DetailText(8, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = "非課税"
                Case Else
                    Details_List1.DetailText(8, lc_TTm_TB.Rows(lx1)("明細番号") - 1) = "外税"
            End Select

        Next

        ' Called once, only after every detail row has been written into Details_List1.
        Details_List1.GetTotalKingaku()

        ' A freshly loaded slip starts out neither edited nor confirmed.
        IsEditing = False

        IsConfirmed = False

    End Sub


End Class
