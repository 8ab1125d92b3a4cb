' 代替部品: 社内共通部品 cntFkeyPanel / cntFkeyPanel86（ファンクションキー表示パネル）の代わり（UserControl による簡易実装）

Namespace cntFkeyPanel

    ''' <summary>24 キー分（1 段目 = 1～12、Shift 押下中の 2 段目 = 13～24）のファンクションキーとメッセージ・進捗バー</summary>
    Public Class cntFkeyPanel
        Inherits UserControl

        ''' <summary>有効なキーが押された（キー番号 1～24）</summary>
        Public Event cntFkey_Down(ByVal e As Integer)
        ''' <summary>マウスがキーに入った（True）・出た（False）</summary>
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

#Region "公開データ（添字 0～24）"
        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        ''' <summary>(0) = 最大値（0 で非表示）、(1) = 現在値</summary>
        Public mcntFPintPbar(1) As Integer
#End Region

        Private ReadOnly mbtnKey(11) As Button
        Private ReadOnly mlblMsg As New Label
        Private ReadOnly mpbrBar As New ProgressBar
        Private mint表示段 As Integer = 1

        Public Sub New()
            mlblMsg.BorderStyle = BorderStyle.Fixed3D
            mlblMsg.BackColor = Color.White
            mlblMsg.ForeColor = Color.Navy
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mlblMsg.Font = New Font(Font.FontFamily, 11.0!)
            mlblMsg.UseMnemonic = False
            mpbrBar.Visible = False
            Controls.Add(mpbrBar)
            Controls.Add(mlblMsg)
            For intI As Integer = 0 To 11
                Dim btn As New Button
                btn.Tag = intI
                btn.TabStop = False
                btn.FlatStyle = FlatStyle.Flat
                btn.UseMnemonic = False
                btn.Font = New Font(Font.FontFamily, 10.0!)
                AddHandler btn.Click, AddressOf subKey_Click
                AddHandler btn.MouseEnter, AddressOf subKey_MouseEnter
                AddHandler btn.MouseLeave, AddressOf subKey_MouseLeave
                mbtnKey(intI) = btn
                Controls.Add(btn)
            Next
            Size = New Size(1012, 100)
            mcntFP_Init()
        End Sub

#Region "公開メソッド"
        ''' <summary>全データをクリアして表示を 1 段目に戻す</summary>
        Public Sub mcntFP_Init()
            Array.Clear(mcntFPintF_FUNC, 0, mcntFPintF_FUNC.Length)
            Array.Clear(mcntFPstrL_NAME, 0, mcntFPstrL_NAME.Length)
            Array.Clear(mcntFPstrB_NAME, 0, mcntFPstrB_NAME.Length)
            Array.Clear(mcntFPcolBColor, 0, mcntFPcolBColor.Length)
            Array.Clear(mcntFPcolFColor, 0, mcntFPcolFColor.Length)
            Array.Clear(mcntFPintPbar, 0, mcntFPintPbar.Length)
            mcntFPstrMsg = ""
            mlblMsg.Text = ""
            mpbrBar.Visible = False
            mint表示段 = 1
            subKeyDraw()
        End Sub

        ''' <summary>1 = 1 段目、2 = 2 段目、5 = メッセージ、6 = 進捗バー</summary>
        Public Sub cntsubFP_Disp(ByVal intNo As Integer)
            Select Case intNo
                Case 1, 2
                    mint表示段 = intNo
                    subKeyDraw()
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                    mlblMsg.Refresh()
                Case 6
                    If mcntFPintPbar(0) <= 0 Then
                        mpbrBar.Visible = False
                    Else
                        mpbrBar.Maximum = mcntFPintPbar(0)
                        mpbrBar.Value = Math.Max(0, Math.Min(mcntFPintPbar(1), mcntFPintPbar(0)))
                        mpbrBar.Visible = True
                    End If
                    subLayout()
                    mpbrBar.Refresh()
            End Select
        End Sub

        ''' <summary>キー n のボタンにフォーカスを置く（別の段なら段を切り替える）</summary>
        Public Sub cntsubFP_Focus(ByVal intNo As Integer)
            If intNo < 1 OrElse intNo > 24 Then Exit Sub
            If (intNo - 1) \ 12 + 1 <> mint表示段 Then cntsubFP_Disp((intNo - 1) \ 12 + 1)
            mbtnKey((intNo - 1) Mod 12).Focus()
        End Sub

        ''' <summary>表示中の段の n 番目（F1 = 1）のキーが有効なら cntFkey_Down を起こす</summary>
        Public Sub cntFkey_Down_Chk(ByVal intNo As Integer)
            If mint表示段 = 2 AndAlso intNo >= 1 AndAlso intNo <= 12 Then intNo += 12
            If intNo < 1 OrElse intNo > 24 Then Exit Sub
            If mcntFPintF_FUNC(intNo) Then RaiseEvent cntFkey_Down(intNo)
        End Sub
#End Region

#Region "描画・配置"
        Private Function fncSlot(ByVal btn As Object) As Integer
            Return (mint表示段 - 1) * 12 + CInt(CType(btn, Button).Tag) + 1
        End Function

        Private Sub subKeyDraw()
            For intI As Integer = 0 To 11
                Dim intSlot As Integer = (mint表示段 - 1) * 12 + intI + 1
                Dim btn As Button = mbtnKey(intI)
                btn.Text = Trim(mcntFPstrL_NAME(intSlot) & "") & vbCrLf & (mcntFPstrB_NAME(intSlot) & "")
                btn.Enabled = mcntFPintF_FUNC(intSlot)
                If btn.Enabled Then
                    btn.BackColor = If(mcntFPcolBColor(intSlot).IsEmpty, SystemColors.Control, mcntFPcolBColor(intSlot))
                    btn.ForeColor = If(mcntFPcolFColor(intSlot).IsEmpty, SystemColors.ControlText, mcntFPcolFColor(intSlot))
                    btn.FlatAppearance.BorderColor = Color.DimGray
                Else
                    btn.BackColor = Color.Gainsboro
                    btn.ForeColor = Color.DarkGray
                    btn.FlatAppearance.BorderColor = Color.Silver
                End If
            Next
            Refresh()
        End Sub

        Private Sub subLayout()
            Const M As Integer = 4, G As Integer = 2, GG As Integer = 12
            Dim intMsgH As Integer = Math.Max(20, Height \ 4)
            Dim intBarW As Integer = If(mpbrBar.Visible, Math.Max(100, Width \ 4), 0)
            mlblMsg.SetBounds(M, M, Width - 2 * M - If(intBarW > 0, intBarW + G, 0), intMsgH)
            mpbrBar.SetBounds(Width - M - intBarW, M, intBarW, intMsgH)
            Dim intTop As Integer = M + intMsgH + M
            Dim intW As Integer = Math.Max(10, (Width - 2 * M - 2 * GG - 9 * G) \ 12)
            Dim intH As Integer = Math.Max(10, Height - intTop - M)
            Dim intX As Integer = M
            For intI As Integer = 0 To 11
                If intI = 4 OrElse intI = 8 Then intX += GG - G
                mbtnKey(intI).SetBounds(intX, intTop, intW, intH)
                intX += intW + G
            Next
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            subLayout()
        End Sub
#End Region

#Region "ボタンのイベント"
        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim intSlot As Integer = fncSlot(sender)
            If mcntFPintF_FUNC(intSlot) Then RaiseEvent cntFkey_Down(intSlot)
        End Sub

        Private Sub subKey_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(True, fncSlot(sender))
        End Sub

        Private Sub subKey_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(False, fncSlot(sender))
        End Sub
#End Region

    End Class

End Namespace

Namespace cntFkeyPanel86

    ''' <summary>cntsubFP_Disp に渡す表示指定（SETTING = 1 段目の表示）</summary>
    Public Enum FPclick
        SETTING = 1
    End Enum

    ''' <summary>設定画面用のファンクションキーパネル（動作は cntFkeyPanel と同じ）</summary>
    Public Class cntFkeyPanel86
        Inherits cntFkeyPanel.cntFkeyPanel
    End Class

End Namespace
