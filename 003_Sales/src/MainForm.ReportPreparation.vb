' Loads one slip (an estimate, delivery note or invoice) and lays out its detail lines in the
' shared Details array for report preview and printing. PrepareReport reads the company master row
' and the slip's header and detail rows into CompanyTable, HeaderTable and DetailTable. It then
' picks the layout files and ReportKind from the slip type and passes the detail table to
' FillDetails. FillDetails sizes Details and sets PageCount from the highest 明細番号, writes each row
' into its slot, and numbers every slot by page and line, adding page-subtotal rows in layout 1.
' DocumentType and SlipNumber must be set before PrepareReport is called.
Partial Public Class MainForm
	Inherits Form

		'共有変数

		'非共有変数
		'プレビュー制御関連変数

		'**********************************************************************************
		'*	Function	:PrepareReport
		'*	Input	:byrMode:プレビュー対象印字モード(省略値時全ページ印刷)
		'*	Outplt	:
		'*	Remarks:
		'**********************************************************************************
		Public Function PrepareReport(Optional ByVal byrMode As Integer = 0) As Boolean
			'ローカル変数定義
			Dim byStr As String = ""
			Dim byStr1 As String
			Dim byStr2 As String
			Dim wrkStrSeis As String = ""
			Dim wrkStrSeig As String = ""

			byStr1 = ""
			byStr2 = ""

			' PreviousReportKind keeps the ReportKind left by the prior call, because the Select
			' Case below overwrites ReportKind.
			CustomerTitleMode = DocumentType	'プレビュー対象伝票種を退避
			PreviousReportKind = ReportKind	'プレビュー対象印字モードを退避

			'レコードセットオブジェクト用意
			CompanyTable.Rows.Clear()
			' The header and detail tables are emptied, so the row-count check below sees only
			' this slip's rows.
			HeaderTable.Rows.Clear()
			DetailTable.Rows.Clear()

			'*****************************************
			'自社マスタ取得()
			'*****************************************
			byStr = "SELECT * " & vbCrLf
			byStr = byStr & "FROM TM_自社 " & vbCrLf
			byStr = byStr & "WHERE SEQ=1"
			' Each case below reads CompanyTable.Rows(0) for its title column, so a TM_自社 row with
			' SEQ=1 must exist.
			Utilities.DataHelpers.TryFillDataTable(CompanyTable, DbConnection, byStr)

			'*****************************************
			'SELECT文の編集(見積、納品、請求)
			'*****************************************
			Select Case DocumentType
				' Each case reads header rows, then detail rows, filtered by 伝票種 and SlipNumber. A
				' type other than 1 to 3 runs no query and leaves ReportKind as it was, and
				' FillDetails then gets the emptied DetailTable.
				Case 1	'見積書
					byStr1 = "SELECT * " & vbCrLf
					byStr1 = byStr1 & "FROM TT_伝票H AS TTH " & vbCrLf
					byStr1 = byStr1 & "WHERE TTH.伝票種=1 AND TTH.伝票番号=" & SlipNumber & vbCrLf
					byStr2 = "SELECT * " & vbCrLf
					byStr2 = byStr2 & "FROM TT_伝票M AS TTM " & vbCrLf
					byStr2 = byStr2 & "WHERE TTM.伝票種=1 AND TTM.伝票番号=" & SlipNumber & vbCrLf
					Utilities.DataHelpers.TryFillDataTable(HeaderTable, DbConnection, byStr1)
					' With no header row, False is returned before the detail query runs, so
					' DetailTable stays empty and Details is left as it was.
					If 0 = HeaderTable.Rows.Count Then		'該当データがない場合
						Return False
					End If
					'見積データ取得準備
					Utilities.DataHelpers.TryFillDataTable(DetailTable, DbConnection, byStr2)

					'見積書１枚目
					PrimaryReportFile = "Report_M01.rpr".ToString
					'２枚目
					SecondaryReportFile = "Report_M02.rpr".ToString
					DocumentKind = "見積書"
					DocumentTitle = CompanyTable.Rows(0)("見積表題")
					' ReportKind is also the layout mode passed to FillDetails: 1 places rows with
					' page-subtotal slots, and 2 places them one to one.
					ReportKind = 1	'最大印刷 
				Case 2	'納品書
					byStr1 = "SELECT * " & vbCrLf
					byStr1 = byStr1 & "FROM TT_伝票H AS TTH " & vbCrLf
					byStr1 = byStr1 & "WHERE TTH.伝票種=2 AND TTH.伝票番号=" & SlipNumber & vbCrLf
					byStr2 = "SELECT * " & vbCrLf
					byStr2 = byStr2 & "FROM TT_伝票M AS TTM " & vbCrLf
					byStr2 = byStr2 & "WHERE TTM.伝票種=2 AND TTM.伝票番号=" & SlipNumber & vbCrLf
					Utilities.DataHelpers.TryFillDataTable(HeaderTable, DbConnection, byStr1)
					If 0 = HeaderTable.Rows.Count Then		'該当データがない場合
						Return False
					End If
					'納品データ取得準備
					Utilities.DataHelpers.TryFillDataTable(DetailTable, DbConnection, byStr2)

					' A zero amount-output flag keeps the two plain layouts and layout mode 1. Any
					' other value adds the two amount layouts and switches to mode 2, which fits
					' 18 lines on the first page instead of 15.
					If HeaderTable.Rows(0)("金額出力フラグ") = 0 Then
						'通常無地用
						'納品書１枚目
						PrimaryReportFile = "Report_N01.rpr".ToString
						'２枚目
						SecondaryReportFile = "Report_N02.rpr".ToString
						ReportKind = 1	'最大印刷ページ数設定
					Else
						'金額入り用
						'納品書有地１枚目
						ExtraReportFile1 = "Report_N11.rpr".ToString
						'２枚目
						DetailReportFile = "Report_N12.rpr".ToString
						'納品書無地１枚目
						PrimaryReportFile = "Report_N01.rpr".ToString
						'２枚目
						SecondaryReportFile = "Report_N02.rpr".ToString
						ReportKind = 2	'最大印刷ページ数設定
					End If
					DocumentKind = "納品書"
					DocumentTitle = CompanyTable.Rows(0)("納品表題")
				Case 3	'請求書
					byStr1 = "SELECT * " & vbCrLf
					byStr1 = byStr1 & "FROM TT_伝票H AS TTH " & vbCrLf
					byStr1 = byStr1 & "WHERE TTH.伝票種=3 AND TTH.伝票番号=" & SlipNumber & vbCrLf
					byStr2 = "SELECT * " & vbCrLf
					byStr2 = byStr2 & "FROM TT_伝票M AS TTM " & vbCrLf
					byStr2 = byStr2 & "WHERE TTM.伝票種=3 AND TTM.伝票番号=" & SlipNumber & vbCrLf
					Utilities.DataHelpers.TryFillDataTable(HeaderTable, DbConnection, byStr1)
					If 0 = HeaderTable.Rows.Count Then		'該当データがない場合
						Return False
					End If
					'請求書データ取得準備
					Utilities.DataHelpers.TryFillDataTable(DetailTable, DbConnection, byStr2)

					'請求書１枚目
					PrimaryReportFile = "Report_S01.rpr".ToString
					'２枚目
					SecondaryReportFile = "Report_S02.rpr".ToString
					DocumentKind = "請求書"
					DocumentTitle = CompanyTable.Rows(0)("請求表題")
					' Invoices share layout mode 1 with estimates, including its page-subtotal
					' rows.
					ReportKind = 1		'請求書最大印刷ページ数は１ページ
			End Select

			Call FillDetails(DetailTable, ReportKind)

			' Only a full-page run (byrMode 0) resets the header text fields and stamps PrintedAt;
			' other modes keep the values set earlier.
			If 0 = byrMode Then	'全ページ（省略値）
				CompanyName = ""
				CompanyAddress = ""
				CompanyPhone = ""
				CustomerName = ""
				CustomerAddress = ""
				CustomerHonorific = ""
				SlipNote = ""
				Remarks = ""		'Temp
				PrintedAt = Now
				PageNumber = 1		'Temp
				Footer = ""		'Temp
				Reference = ""		'Temp
			End If
			Return True

		End Function
		''' <summary>
		''' byrMode selects the layout: 1 reserves the last slot of each page for a page subtotal,
		''' and 2 maps 明細番号 n straight to index n-1.
		''' </summary>
		Private Sub FillDetails(ByVal byr As DataTable, Optional ByVal byrMode As Integer = 1)
			'**********************************************************************************
			'*	Sub		:帳票明細行データ作成処理
			'*	Input	:byr		:明細テーブル
			'*			:byrMode	:明細配置モード(1,2)
			'*	Outplt	:
			'*	Remarks:処理概要は以下の通り
			'*			:プレビュー対象テーブルの行数分、対象データ取得準備
			'*			:帳票行データ構造体に対象データを格納する
			'*	Return  :
			'**********************************************************************************

			'ローカル変数定義
			Dim bycnt As Integer = 0
			Dim dtll As Int64
			Dim byTLIns As Integer		'帳票配列添え字
			Dim byDLine As Integer '最終明細番号
			Dim nxtPgCnt As Integer = 1	'次ページとなる行数
			Dim wPgCnt As Integer = 1	'頁内行番号
			Dim pgRowCnt As Integer = 1	'頁番号

			'ローカル変数初期化
			dtll = 0

			'レコード件数クリア
			If byr.Rows.Count = 0 Then
				byDLine = 0
				ReDim Details(0)
				' An empty table still yields a one-element Details array and one page, and the
				' blanking loop below is skipped.
				PageCount = 1
				Exit Sub
			End If

			' The highest 明細番号 sizes the array, in whatever order the rows arrive.
			byDLine = byr.Compute("MAX(明細番号)", "")
			' Mode 1 fits 15 slots on page 1 and 29 on each later page (28 lines plus a subtotal).
			' For example, a maximum of 50 gives PageCount 3 and 73 slots. A maximum outside 1 to
			' 126 matches no case, so Details and PageCount keep their earlier values.
			Select Case byrMode
				Case 1	'見積初期設定

					Select Case byDLine
						Case 1 To 15	'1頁目
							PageCount = 1
							'明細最大行数を設定
							ReDim Details(14)
						Case 16 To 42	'2頁目
							PageCount = 2
							'明細最大行数を設定
							ReDim Details(43)
						Case 43 To 70	'3頁目
							PageCount = 3
							'明細最大行数を設定
							ReDim Details(72)
						Case 71 To 98	'4頁目
							PageCount = 4
							'明細最大行数を設定
							ReDim Details(101)
						Case 99 To 126	'5頁目
							PageCount = 5
							'明細最大行数を設定
							ReDim Details(130)
					End Select

				' Mode 2 fits 18 lines on page 1 and 32 on each later page, with no subtotal
				' slots. For example, a maximum of 20 gives PageCount 2 and 50 slots.
				Case 2	'納品書無地
					Select Case byDLine
						Case 1 To 18	'1頁目
							PageCount = 1
							'明細最大行数を設定
							ReDim Details(17)
						Case 19 To 50  '2頁目
							PageCount = 2
							'明細最大行数を設定
							ReDim Details(49)
						Case 51 To 82	'3頁目
							PageCount = 3
							'明細最大行数を設定
							ReDim Details(81)
						Case 83 To 114	'4頁目
							PageCount = 4
							'明細最大行数を設定
							ReDim Details(113)
						Case 115 To 146	'5頁目
							PageCount = 5
							'明細最大行数を設定
							ReDim Details(145)
					End Select

			End Select
			'*****************************************
			'カレントクラスの初期化
			'*****************************************
			For bycnt = 0 To Details.Length - 1
				' Every slot starts blank with Total 0, so slots that get no detail row stay
				' unprinted.
				Details(bycnt).Sequence = 0	'頁番号
				Details(bycnt).Quantity = 0	'帳票行(現在行)
				Details(bycnt).Code = ""	'項目番号
				Details(bycnt).Title = ""	'品名
				Details(bycnt).Name = ""	'数量
				Details(bycnt).Address = ""	'単位
				Details(bycnt).Phone = ""	'単価
				Details(bycnt).Remarks = ""	'金額
				Details(bycnt).Total = 0	'印刷可否.初期設定は"0"
			Next bycnt

			'*****************************************
			'帳票データの設定
			'*****************************************
			For bycnt = 0 To byr.Rows.Count - 1
				Select Case byrMode
					Case 1
						' Each later page shifts the index by one more to skip the subtotal slots
						' 14, 43, 72 and 101. For example, 明細番号 15 goes to index 15, 43 to 44, and
						' 99 to 102.
						Select Case byr.Rows(bycnt)("明細番号")
							Case 1 To 14	'現在行と添え字が等しい場合
								byTLIns = byr.Rows(bycnt)("明細番号") - 1
							Case 15 To 42
								byTLIns = byr.Rows(bycnt)("明細番号")
							Case 43 To 70
								byTLIns = byr.Rows(bycnt)("明細番号") + 1
							Case 71 To 98
								byTLIns = byr.Rows(bycnt)("明細番号") + 2
							Case 99 To 126
								byTLIns = byr.Rows(bycnt)("明細番号") + 3
						End Select
						'初頁は、15行目を頁内に収める
						If PageCount = 1 And byr.Rows(bycnt)("明細番号") = 15 Then
							byTLIns = byTLIns - 1
						End If
					Case 2
						byTLIns = byr.Rows(bycnt)("明細番号") - 1
				End Select

				'明細データ設定
				If Not IsDBNull(byr.Rows(bycnt)("項目番号")) Then
					Details(byTLIns).Code = byr.Rows(bycnt)("項目番号")	'項目番号
				End If
				If Not IsDBNull(byr.Rows(bycnt)("品名")) Then
					Details(byTLIns).Title = byr.Rows(bycnt)("品名")	'品名

				End If

				' Quantity, unit price and amount are written only when numeric. Price and amount
				' get thousands separators, and all three get a trailing space.
				If Not IsDBNull(byr.Rows(bycnt)("数量")) Then
					If IsNumeric(byr.Rows(bycnt)("数量")) Then
						Details(byTLIns).Name = byr.Rows(bycnt)("数量") & " "		'数量
					End If
				End If

				If Not IsDBNull(byr.Rows(bycnt)("単位")) Then

					Details(byTLIns).Address = byr.Rows(bycnt)("単位")	'単位

				End If

				If Not IsDBNull(byr.Rows(bycnt)("単価")) Then
					If IsNumeric(byr.Rows(bycnt)("単価")) Then
						Details(byTLIns).Phone = Format(byr.Rows(bycnt)("単価"), "#,##0") & " "		'単価
					End If
				End If

				If Not IsDBNull(byr.Rows(bycnt)("金額")) Then
					If IsNumeric(byr.Rows(bycnt)("金額")) Then
						Details(byTLIns).Remarks = Format(byr.Rows(bycnt)("金額"), "#,##0") & " "		'金額
					End If
				End If
				' Marks the slot as filled; slots with no row keep Total 0.
				Details(byTLIns).Total = True	'印刷可

			Next bycnt

			' Each branch below gives every slot its page number in Sequence and its line within
			' the page in Quantity.
			If byrMode = 1 And PageCount > 1 Then	'見積書・初頁以外
				'頁毎に頁計欄をセット
				dtll = 0	'頁計算変数クリア
				For bycnt = 0 To Details.Length - 1	'伝票行クラス要素数分繰り返し
					Select Case bycnt
						Case 14, 43, 72, 101, 130	'頁末に頁計を設定
							Details(bycnt).Sequence = pgRowCnt
							Details(bycnt).Quantity = wPgCnt
							Details(bycnt).Title = "　　　　　　　<<  頁    計  >>"	'項目
							Details(bycnt).Remarks = Format(dtll, "#,##0") & " "		'頁金額 
							dtll = 0		'頁合計クリア
							pgRowCnt = pgRowCnt + 1	'頁を次頁へ
							wPgCnt = 1
						Case Else
							If Not IsDBNull(Details(bycnt).Remarks) Then
								If IsNumeric(Details(bycnt).Remarks) Then
									' The page total is summed back from the formatted Remarks
									' strings written above, into the Int64 accumulator.
									dtll = dtll + Details(bycnt).Remarks
								End If
							End If
							Details(bycnt).Sequence = pgRowCnt
							Details(bycnt).Quantity = wPgCnt
							wPgCnt = wPgCnt + 1
					End Select
				Next bycnt

			ElseIf byrMode = 1 Then	'見積書・初頁
				'項目行に通し番号をセットする
				For bycnt = 0 To Details.Length - 1
					' A single estimate page has no subtotal, so its 15 slots are numbered 1 to 15
					' on page 1.
					Details(bycnt).Sequence = pgRowCnt
					Details(bycnt).Quantity = wPgCnt
					wPgCnt = wPgCnt + 1
				Next bycnt

			Else	'納品書
				'項目行に通し番号をセットする
				For bycnt = 0 To Details.Length - 1	'伝票行クラス要素数分繰り返し
					Select Case bycnt
						Case 17, 49, 81, 113, 145	'頁末で改頁
							Details(bycnt).Sequence = pgRowCnt
							Details(bycnt).Quantity = wPgCnt
							pgRowCnt = pgRowCnt + 1	'頁を次頁へ
							wPgCnt = 1
						Case Else
							Details(bycnt).Sequence = pgRowCnt
							Details(bycnt).Quantity = wPgCnt
							wPgCnt = wPgCnt + 1
					End Select
				Next bycnt
			End If

		End Sub

End Class
