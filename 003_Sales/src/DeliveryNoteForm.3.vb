Partial Public Class DeliveryNoteForm
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '　機能：伝票画面初期表示モード処理
    '　引数：mode - 表示モード ( 1:入力 / 2:修正 )
    '　　　　slipTable - 伝票データテーブル
    '　　　　detailTable - 伝票明細データテーブル
    '----------------------------------------------------------------------
    Private Sub PopulateInvoice(ByVal mode As Integer, ByVal slipTable As DataTable, ByVal detailTable As DataTable)

        Dim decimalPlaces As Integer = 0
        ' Detail rows land on the grid by their 1-based 明細番号, not by table order. Number 1 fills
        ' grid row 0, grid rows whose number is absent from the table keep what they held, and a
        ' repeated number keeps the later row.
        Dim rowIndex As Integer = 0  'レコードカウンタ

        '伝票№の表示
        SlipNumberText.Text = GetNextSlipNumber()

        ' Only the first row of slipTable is read, and it must exist. The slip number comes from
        ' GetNextSlipNumber in both modes and the reference number is cleared, so neither is taken
        ' from slipTable.
        ReferenceNumberText.Text = ""
        SlipDatePicker.Value = CDate(slipTable.Rows(0)("日付"))
        ' A numeric code of 123 is shown as "000123".
        CustomerCodeText.Text = IIf(IsDBNull(slipTable.Rows(0)("得意先コード")), "", Format(slipTable.Rows(0)("得意先コード"), "000000"))
        CustomerNameText.Text = IIf(IsDBNull(slipTable.Rows(0)("得意先名")), "", slipTable.Rows(0)("得意先名"))
        CustomerHonorificText.Text = IIf(IsDBNull(slipTable.Rows(0)("敬称")), "", slipTable.Rows(0)("敬称"))
        SubjectText.Text = IIf(IsDBNull(slipTable.Rows(0)("件名")), "", slipTable.Rows(0)("件名"))
        '納品先データの表示
        If IsDBNull(slipTable.Rows(0)("納品先コード")) Then
            DeliveryCodeText.Text = ""
        Else
            ' A non-numeric code or a code of 0 is shown blank, so 0 means no delivery destination
            ' on screen.
            If IsNumeric(slipTable.Rows(0)("納品先コード")) Then
                If CLng(slipTable.Rows(0)("納品先コード")) = 0 Then
                    DeliveryCodeText.Text = ""
                Else
                    DeliveryCodeText.Text = Format(slipTable.Rows(0)("納品先コード"), "000000")
                End If
            Else
                DeliveryCodeText.Text = ""
            End If
        End If
        DeliveryNameText.Text = IIf(IsDBNull(slipTable.Rows(0)("納品先名")), "", slipTable.Rows(0)("納品先名"))
        DeliveryHonorificText.Text = IIf(IsDBNull(slipTable.Rows(0)("敬称2")), "", slipTable.Rows(0)("敬称2"))
        '新規モード時のみ設定
        If mode = 1 Then
            'データの無い場合は空欄をセット
            ValidUntilText.Text = IIf(IsDBNull(slipTable.Rows(0)("有効期限")), "", slipTable.Rows(0)("有効期限"))
            DeliveryDateText.Text = IIf(IsDBNull(slipTable.Rows(0)("受渡期日")), "", slipTable.Rows(0)("受渡期日"))
            DeliveryPlaceText.Text = IIf(IsDBNull(slipTable.Rows(0)("受渡場所")), "", slipTable.Rows(0)("受渡場所"))
            PaymentTermsText.Text = IIf(IsDBNull(slipTable.Rows(0)("取引方法")), "", slipTable.Rows(0)("取引方法"))
        End If

        '金額出力フラグの表示
        If (IsDBNull(slipTable.Rows(0)("金額出力フラグ"))) Then
            AmountOutputCombo.SelectedIndex = 0
        Else
            ' A flag other than 0 or 1 leaves the combo's current selection unchanged.
            Select Case slipTable.Rows(0)("金額出力フラグ")
                Case 0
                    AmountOutputCombo.SelectedIndex = 0
                Case 1
                    AmountOutputCombo.SelectedIndex = 1
            End Select
        End If


        '明細部の消費税計算用データをセット
        DetailGrid.ConsumptionTax = CBool(slipTable.Rows(0)("消費税計算"))
        DetailGrid.Zeiritu = CInt(slipTable.Rows(0)("消費税率"))
        DetailGrid.HowToCalc = CInt(slipTable.Rows(0)("消費税計算方法"))

        '入金フラグの表示
        If (IsDBNull(slipTable.Rows(0)("入金フラグ"))) Then
            PaymentStatusCombo.SelectedIndex = 0
        Else
            ' As with the amount flag, values other than 0 or 1 change nothing.
            Select Case slipTable.Rows(0)("入金フラグ")
                Case 0
                    PaymentStatusCombo.SelectedIndex = 0
                Case 1
                    PaymentStatusCombo.SelectedIndex = 1
            End Select
        End If

        '備考項目
        Remarks1Text.Text = IIf(IsDBNull(slipTable.Rows(0)("備考1")), "", slipTable.Rows(0)("備考1"))
        Remarks2Text.Text = IIf(IsDBNull(slipTable.Rows(0)("備考2")), "", slipTable.Rows(0)("備考2"))
        Remarks3Text.Text = IIf(IsDBNull(slipTable.Rows(0)("備考3")), "", slipTable.Rows(0)("備考3"))
        Remarks4Text.Text = IIf(IsDBNull(slipTable.Rows(0)("備考4")), "", slipTable.Rows(0)("備考4"))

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

        ' Zero or negative places keep "#,##0". With 2 places the format becomes "#,##0.00", so
        ' 1234.5 shows as "1,234.50".
        If (decimalPlaces > 0) Then
            _quantityFormat = _quantityFormat & "." & StrDup(decimalPlaces, "0")
        End If
        DetailGrid.SuryoFormat = _quantityFormat

        '全項目Clear
        MainForm.Instance.StatusLabel01.Text = ""
        MainForm.Instance.StatusLabel03.Text = ""
        MainForm.Instance.StatusLabel02.Text = ""

        '明細部を最終明細番号までループする
        For rowIndex = 0 To detailTable.Rows.Count - 1

            '項目番号
            DetailGrid.DetailText(1, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("項目番号")), "", detailTable.Rows(rowIndex)("項目番号"))
            '商品コード
            DetailGrid.DetailText(2, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("商品コード")), "", detailTable.Rows(rowIndex)("商品コード"))
            '品名
            DetailGrid.DetailText(3, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("品名")), "", detailTable.Rows(rowIndex)("品名"))
            '数量表示
            If IsDBNull(detailTable.Rows(rowIndex)("数量")) Then
                DetailGrid.DetailText(4, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                ' A non-numeric quantity leaves the cell as it was rather than blanking it.
                If IsNumeric(detailTable.Rows(rowIndex)("数量")) Then
                    DetailGrid.DetailText(4, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(CDbl(detailTable.Rows(rowIndex)("数量")), _quantityFormat)
                End If
            End If

            '単位
            DetailGrid.DetailText(5, detailTable.Rows(rowIndex)("明細番号") - 1) = IIf(IsDBNull(detailTable.Rows(rowIndex)("単位")), "", detailTable.Rows(rowIndex)("単位"))
            '単価表示
            If IsDBNull(detailTable.Rows(rowIndex)("単価")) Then
                DetailGrid.DetailText(6, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                If IsNumeric(detailTable.Rows(rowIndex)("単価")) Then
                    ' Unit price and amount always use "#,##0" with no decimals, whatever the
                    ' quantity's decimal places.
                    DetailGrid.DetailText(6, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(detailTable.Rows(rowIndex)("単価"), "#,##0")
                End If
            End If

            '金額表示
            If IsDBNull(detailTable.Rows(rowIndex)("金額")) Then
                DetailGrid.DetailText(7, detailTable.Rows(rowIndex)("明細番号") - 1) = ""
            Else
                If IsNumeric(detailTable.Rows(rowIndex)("金額")) Then
                    DetailGrid.DetailText(7, detailTable.Rows(rowIndex)("明細番号") - 1) = Format(detailTable.Rows(rowIndex)("金額"), "#,##0")
                End If
            End If

            '課税フラグの表示
            Select Case detailTable.Rows(rowIndex)("課税フラグ")
                Case 0      '外税
                    DetailGrid.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "外税"
                Case 1      '非課税
                    DetailGrid.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "非課税"
                Case Else   'データがない場合、デフォルト値セット :"外税"
                    DetailGrid.DetailText(8, detailTable.Rows(rowIndex)("明細番号") - 1) = "外税"
            End Select
        Next

        ' Totals are computed only after every detail cell is filled, so this call must stay after
        ' the loop.
        DetailGrid.GetTotalKingaku()

        IsEditing = False             '「※消費税が…」メッセージ表示有無

        '新規モードフラグをOFF
        Me.IsConfirmed = False
    End Sub

End Class
