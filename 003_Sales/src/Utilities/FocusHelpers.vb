Option Strict Off
Option Explicit On

Imports Sales
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace Global.Utilities
    ''' <summary>
    ''' Moves focus through a form's tab order on Return, Down or Up, passing over read-only TextBox
    ''' controls and controls whose names the caller lists. Focus_Pickup steps ActiveControl with
    ''' SelectNextControl until it reaches a usable control or comes back around; MoveFocus repeats
    ''' that step while the landing control's name is listed, stopping after a full lap. Each move
    ''' ends with a SystemParametersInfo call using spiSetBeep and zeros.
    ''' </summary>
    Module FocusHelpers

#Region "WINAPI"

        <DllImport("user32")> _
        Private Function SystemParametersInfo(ByVal uAction As UInteger, _
                                                ByVal uParam As UInteger, _
                                                <MarshalAs(UnmanagedType.LPStr)> ByVal sParam As String, _
                                                ByVal uUpdate As UInteger) As Boolean
        End Function

#End Region

        Private spiSetBeep As UInteger = Convert.ToUInt32(2)


        ''' <summary>
        ''' キー押下でTextBoxコントロールへのフォーカス移動を制限(読み取り専用のTextBoxは飛ばす)
        ''' </summary>
        ''' <param name="form">親Form</param>
        ''' <param name="key">キー押下</param>
        ''' <param name="backward">Trueの時は逆方向へ移動</param>
        ''' <param name="skipNames">対象コントロール</param>
        Public Sub MoveFocus(ByVal form As Form, ByVal key As Keys, Optional ByVal backward As Boolean = False, Optional ByVal skipNames() As String = Nothing)

            ' Only Return, Down and Up go on; direction comes from backward alone, so Up moves
            ' forward unless the caller passes True.
            If (key = Keys.Return) Or (key = Keys.Return And backward) Then
            Else
                If (key = Keys.Down) Or (key = Keys.Up) Then
                Else
                    Exit Sub
                End If
            End If

            Dim forward As Boolean

            If Not backward Then
                forward = True
                Dim c As Control = Focus_Pickup(form, forward)
                Dim first As Control = c

                ' 指定文字列とフォーカス項目が一致可否
                If Not IsNothing(skipNames) Then
                    ' 指定文字と一致する時はTab処理
                    For i As Integer = 0 To skipNames.Length - 1
                        If c.Name = skipNames(i) Then
                            c = Focus_Pickup(form, forward)
                            If c Is first Then Exit For '一周した時は抜ける
                            ' Setting i to -1 restarts the scan at index 0 for the new control.
                            ' Example: skipNames {"A","B"}, order A, B, C: A matches, focus goes
                            ' to B, B matches, focus goes to C and the loop ends.
                            i = -1 '移動先も最初から確認
                        End If
                    Next
                End If

            Else
                forward = False
                Dim c As Control = Focus_Pickup(form, forward)
                Dim first As Control = c

                ' 指定文字列とフォーカス項目が一致可否
                If Not IsNothing(skipNames) Then
                    ' 指定文字と一致する時は逆Tab処理
                    For i As Integer = skipNames.Length - 1 To 0 Step -1
                        If c.Name = skipNames(i) Then
                            c = Focus_Pickup(form, forward)
                            If c Is first Then Exit For '一周した時は抜ける
                            ' Setting i to Length restarts the reverse scan at the last name.
                            i = skipNames.Length '移動先も最初から確認
                        End If
                    Next
                End If
            End If

            SystemParametersInfo(spiSetBeep, Convert.ToUInt32(0), Nothing, Convert.ToUInt32(0))

        End Sub

        Private Function Focus_Pickup(ByVal form As Form, ByVal forward As Boolean) As Control

            Dim start As Control = form.ActiveControl
18:         '        Tabキー処理
            ' tabStopOnly, nested and wrap are all True, so focus goes to the next tab stop,
            ' inside containers too, wrapping past either end.
            form.SelectNextControl(form.ActiveControl, forward, True, True, True)
            Dim c As Control = form.ActiveControl

            ' The exact type name is checked, so classes derived from TextBox are returned even
            ' when read-only.
            Dim s As String = c.GetType().Name

            'TextBoxの場合、 ReadOnly = False なら抜ける
            'TextBoxでなければ抜ける
            If s = "TextBox" Then
                Dim t As TextBox = CType(c, TextBox)
                If Not t.ReadOnly Then
                    Return c
                End If
            Else
                Return c
            End If

            '一周して元のコントロールに戻った時は抜ける
            If start Is Nothing Then
                start = c
            ElseIf c Is start Then
                ' Back at the start it returns that control even if read-only, ending the loop
                ' when every stop is a read-only TextBox.
                Return c
            End If

            GoTo 18

        End Function

    End Module
End Namespace
