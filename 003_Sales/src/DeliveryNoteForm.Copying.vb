' Copies an existing slip into the delivery-note form. Header fields come from the first row of
' slipTable, and detail lines come from every row of detailTable, each placed at its 明細番号 minus
' one. The slip number is not copied: a new one comes from GetNextSlipNumber, and the old-number
' box is emptied. Tax settings and the quantity format are handed to Details_List1 before any
' detail cell is written, so the loop and the final GetTotalKingaku call use them. Mode 1 also
' loads four term fields, and the method ends by setting IsEditing and IsConfirmed to False.
Partial Public Class DeliveryNoteForm
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '　機能：伝票画面初期表示モード処理
    '　引数：mode - 表示モード ( 1:入力 / 2:修正 )
    '　　　　slipTable - 伝票データテーブル
    '　　　　detailTable - 伝票明細データテーブル
    '----------------------------------------------------------------------
    Private Sub PopulateFromSlip(ByVal mode As Integer, ByVal slipTable As DataTable, ByVal detailTable As DataTable)

        ' Stays 0 when 小数点以下桁数 is null, so quantities then show no decimals.
        Dim decimalPlaces As Integer = 0
        Dim rowIndex As Integer = 0  'レコードカウンタ

        '伝票№の表示
        txt_DenpyoNo.Text = GetNextSlipNumber()

        ' The previous-number box is cleared; the number shown above is freshly assigned, not read
        ' from slipTable.
        txt_DenpyoNo_OLD.Text = ""
        ' 日付 must hold a convertible value, because CDate is applied with no DBNull check.
        dtp_DenpyoDate.Value = CDate(slipTable.Rows(0)("日付"))
        ' Codes are zero-padded to six digits, so 123 displays as "000123".
        txt_TokuisakiCode.Text = IIf(IsDBNull(slipTable.Rows(0)("得意先コード")), "", Format(slipTable.Rows(0)("得意先コード"), "000000"))
        txt_TokuisakiName.Text = IIf(IsDBNull(slipTable.Rows(0)("得意先名")), "", slipTable.Rows(0)("得意先名"))
        cmb_Keisyo.Text = IIf(IsDBNull(slipTable.Rows(0)("敬称")), "", slipTable.Rows(0)("敬称"))
        txt_Title.Text = IIf(IsDBNull(slipTable.Rows(0)("件名")), "", slipTable.Rows(0)("件名"))
        '納品先データの表示
        If IsDBNull(slipTable.Rows(0)("納品先コード")) Then
            txt_NouhinsakiCode.Text = ""
        Else
            ' A null, non-numeric or zero delivery code all give an empty box; 45 displays as
            ' "000045".
            If IsNumeric(slipTable.Rows(0)("納品先コード")) Then
                If CLng(slipTable.Rows(0)("納品先コード")) = 0 Then
                    txt_NouhinsakiCode.Text = ""
                Else
                    txt_NouhinsakiCode.Text = Format(slipTable.Rows(0)("納品先コード"), "000000")
                End If
            Else
                txt_NouhinsakiCode.Text = ""
            End If
        End If
        txt_NouhinsakiName.Text = IIf(IsDBNull(slipTable.Rows(0)("納品先名")), "", slipTable.Rows(0)("納品先名"))
        cmb_Keisyo2.Text = IIf(IsDBNull(slipTable.Rows(0)("敬称2")), "", slipTable.Rows(0)("敬称2"))
        '新規モード時のみ設定
        If mode = 1 Then
            'データの無い場合は空欄をセット
            txt_Kigen.Text = IIf(IsDBNull(slipTable.Rows(0)("有効期限")), "", slipTable.Rows(0)("有効期限"))
            ' These four term fields are loaded only in mode 1; in mode 2 the boxes keep whatever
            ' they already held.
            txt_Nouki.Text = IIf(IsDBNull(slipTable.Rows(0)("受渡期日")), "", slipTable.Rows(0)("受渡期日"))
            txt_Place.Text = IIf(IsDBNull(slipTable.Rows(0)("受渡場所")), "", slipTable.Rows(0)("受渡場所"))
            txt_How.Text = IIf(IsDBNull(slipTable.Rows(0)("取引方法")), "", slipTable.Rows(0)("取引方法"))
        End If

        '金額出力フラグの表示
        If (IsDBNull(slipTable.Rows(0)("金額出力フラグ"))) Then
            cmb_Kingaku_Out.SelectedIndex = 0
        Else
            ' Flag 0 selects index 0 and flag 1 selects index 1; any other value leaves the
            ' current selection unchanged.
            Select Case slipTable.Rows(0)("金額出力フラグ")
                Case 0
                    cmb_Kingaku_Out.SelectedIndex = 0
                Case 1
                    cmb_Kingaku_Out.SelectedIndex = 1
            End Select
        End If


        '明細部の消費税計算用データをセット
        Details_List1.ConsumptionTax = CBool(slipTable.Rows(0)("消費税計算"))
        ' 消費税計算, 消費税率 and 消費税計算方法 are converted with no DBNull check, so all three must hold
        ' values that CBool or CInt accept.
        Details_List1.Zeiritu = CInt(slipTable.Rows(0)("消費税率"))
        Details_List1.HowToCalc = CInt(slipTable.Rows(0)("消費税計算方法"))

        '入金フラグの表示
        If (IsDBNull(slipTable.Rows(0)("入金フラグ"))) Then
            cmb_Nyukin.SelectedIndex = 0
        Else
            ' Same mapping as the amount-output flag: 0 or null selects index 0, 1 selects index
            ' 1, and other values change nothing.
            Select Case slipTable.Rows(0)("入金フラグ")
                Case 0
                    cmb_Nyukin.SelectedIndex = 0
                Case 1
                    cmb_Nyukin.SelectedIndex = 1
            End Select
        End If

        '備考項目
        txt_Bikou1.Text = IIf(IsDBNull(slipTable.Rows(0)("備考1")), "", slipTable.Rows(0)("備考1"))
        txt_Bikou2.Text = IIf(IsDBNull(slipTable.Rows(0)("備考2")), "", slipTable.Rows(0)("備考2"))
        txt_Bikou3.Text = IIf(IsDBNull(slipTable.Rows(0)("備考3")), "", slipTable.Rows(0)("備考3"))
        txt_Bikou4.Text = IIf(IsDBNull(slipTable.Rows(0)("備考4")), "", slipTable.Rows(0)("備考4"))

        '----------------------------------------------------------------------
        '明細部のデータ表示
        '----------------------------------------------------------------------

        '数量の表示フォーマットをセット
        _quantityFormat = "#,##0"
        '小数点以下 桁数がnullの時、0をセットする
        If IsDBNull(slipTable.Rows(0)("小数点以下桁数")) Then
            decimalPlaces = 0
        Else
            decimalPlaces = slipTable.Rows(0)("小数点以下桁数")
        End If

        If (decimalPlaces > 0) Then
            ' With 2 decimal places the format becomes "#,##0.00", so 1234.5 displays as
            ' "1,234.50".
            _quantityFormat = _quantityFormat & "." & StrDup(decimalPlaces, "0")
        End If
        ' Set before the detail loop, which formats quantities with this same string.
        Details_List1.SuryoFormat = _quantityFormat

        '全項目Clear
        MainForm.Instance.ToolStripStatusLabel_L1.Text = ""
        ' Clears the status-bar labels on the main form before the details are loaded.
        MainForm.Instance.ToolStripStatusLabel_R1.Text = ""
        MainForm.Instance.ToolStripStatusLabel_R2.Text = ""

        '明細部を最終明細番号までループする
        For rowIndex = 0 To detailTable.Rows.Count - 1

            '項目番号
            Details_List1.DetailText(1, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("項目番号")), "", detailTable.Rows(rowIndex)("項目番号"))
            '商品コード
            Details_List1.DetailText(2, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("商品コード")), "", detailTable.Rows(rowIndex)("商品コード"))
            '品名
            Details_List1.DetailText(3, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("品名")), "", detailTable.Rows(rowIndex)("品名"))
            '数量表示
            If IsDBNull(detailTable.Rows(rowIndex)("数量")) Then
                ' Cells are addressed as (column, 明細番号 - 1): columns 1 to 8 are item number, code,
                ' name, quantity, unit, price, amount and tax type, and line number 1 maps to row
                ' 0.
                Details_List1.DetailText(4, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                If IsNumeric(detailTable.Rows(rowIndex)("数量")) Then
                    ' 2.5 with one decimal place shows "2.5". A non-numeric quantity leaves the
                    ' cell unchanged, not blank.
                    Details_List1.DetailText(4, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(CDbl(detailTable.Rows(rowIndex)("数量")), _quantityFormat)
                End If
            End If

            '単位
            Details_List1.DetailText(5, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("単位")), "", detailTable.Rows(rowIndex)("単位"))
            '単価表示
            If IsDBNull(detailTable.Rows(rowIndex)("単価")) Then
                Details_List1.DetailText(6, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                If IsNumeric(detailTable.Rows(rowIndex)("単価")) Then
                    ' Unit price and amount are shown as whole numbers with separators, so 1500
                    ' becomes "1,500".
                    Details_List1.DetailText(6, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(detailTable.Rows(rowIndex)("単価"), "#,##0")
                End If
            End If

            '金額表示
            If IsDBNull(detailTable.Rows(rowIndex)("金額")) Then
                Details_List1.DetailText(7, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                If IsNumeric(detailTable.Rows(rowIndex)("金額")) Then
                    Details_List1.DetailText(7, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(detailTable.Rows(rowIndex)("金額"), "#,##0")
                End If
            End If

            '課税フラグの表示
            Select Case detailTable.Rows(rowIndex)("課税フラグ")
                ' Flag 1 shows 非課税; 0 and every other value fall back to 外税.
                Case 0      '外税
                    Details_List1.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "外税"
                Case 1      '非課税
                    Details_List1.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "非課税"
                Case Else   'データがない場合、デフォルト値セット :"外税"
                    Details_List1.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "外税"
            End Select
        Next

        ' Totals are recomputed only after every cell is filled, using the tax rate and method set
        ' earlier.
        Details_List1.GetTotalKingaku()

        IsEditing = False             '「※消費税が…」メッセージ表示有無

        '新規モードフラグをOFF
        Me.IsConfirmed = False
    End Sub

End Class
