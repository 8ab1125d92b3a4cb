' Edits the per-item settings held in gudt項目Data: for each item from KeyCtrl.店舗 through
' KeyCtrl.伝票番号 it shows a use flag, an initial-value flag, a default value text and an
' initial-focus radio button, all reached through slot arrays filled on load. Load wires the
' arrays and fills the controls. Shown builds the header and F-key panel and then asks for the
' super password, closing the form if it does not match. F-key presses go through CntFP and come
' back to CntFP_cntFkey_Down: F1 closes with Cancel, F3 refills the controls from gudt項目Data, and
' F12 writes the controls back after a confirmation prompt.
Option Explicit On
Imports GrapeCity.Win.MultiRow
Public Class frmH0314MH_設定

    ''' <summary>
    ''' Copy of which F-key numbers the panel has enabled, filled in Shown.
    ''' </summary>
    Private Fkey(C_MAX_Fkey) As Boolean                         'F1～F24 
    Private mrbn(10) As RadioButton
    Private mcboUse(10) As ComboBox
    Private mcboInit(10) As ComboBox
    Private mtxtValue(10) As TextBox

    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F実行 As Integer = 12

    ''' <summary>
    ''' フォームロード時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmH0314MH_設定_Load(sender As Object, e As EventArgs) Handles Me.Load

        'ボタンの割当
        mrbn(2) = rbn5 : mrbn(3) = rbn8 : mrbn(4) = rbn7 : mrbn(5) = rbn12 : mrbn(6) = rbn9 : mrbn(7) = rbn11
        ' Slots 2-7 are the main screen's KeyCtrl numbers (store, note, staff, rate, processing
        ' date, slip number); each points to the row whose label names that item. The rate row
        ' (rbn12, cmbUse12, cmbInit12, txtValue12) sits between note and processing date on screen.
        mrbn(8) = rbn4 : mrbn(9) = rbn6 : mrbn(10) = rbn10
        ' All four arrays share slot numbers, so slot n's radio button, both combos and text box
        ' must belong to the same screen row; a mismatched assignment would read or write another
        ' item's setting.
        mcboUse(2) = cmbUse5 : mcboUse(3) = cmbUse8 : mcboUse(4) = cmbUse7 : mcboUse(5) = cmbUse12 : mcboUse(6) = cmbUse9 : mcboUse(7) = cmbUse11
        mcboUse(8) = cmbUse4 : mcboUse(9) = cmbUse6 : mcboUse(10) = cmbUse10
        mcboInit(2) = cmbInit5 : mcboInit(3) = cmbInit8 : mcboInit(4) = cmbInit7 : mcboInit(5) = cmbInit12 : mcboInit(6) = cmbInit9 : mcboInit(7) = cmbInit11
        mcboInit(8) = cmbInit4 : mcboInit(9) = cmbInit6 : mcboInit(10) = cmbInit10
        mtxtValue(2) = txtValue5 : mtxtValue(3) = txtValue8 : mtxtValue(4) = txtValue7 : mtxtValue(5) = txtValue12 : mtxtValue(6) = txtValue9 : mtxtValue(7) = txtValue11
        mtxtValue(8) = txtValue4 : mtxtValue(9) = txtValue6 : mtxtValue(10) = txtValue10

        With Me
            .MaximizeBox = False '最大化ボタンを無効にする
            .MinimizeBox = False '最小化ボタンを無効にする
            .ControlBox = False 'コントロールボックスを無効にする
            .StartPosition = FormStartPosition.CenterScreen
            ' KeyPreview lets the form's KeyDown see F-keys even while a combo or text box has
            ' focus.
            .KeyPreview = True
        End With

        ' The controls are filled here, before the password check in Shown, so the values are
        ' already on screen behind the password dialog.
        Call subLoad設定()

    End Sub

    ''' <summary>
    ''' フォーム表示後の処理 パスワードを入力してもらう
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmH0314MH_設定_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        With Me
            .CntHP.mcntHP_Init()
            .CntFP.mcntFP_Init()

            '----------------------------------------------------------------------
            ' ﾍｯﾀﾞｰ部
            '----------------------------------------------------------------------
            .CntHP.mcntHP_NAME(0) = gudt項目Data(0).strName & " メンテナンス"
            .CntHP.mcntHP_Disp()
            '----------------------------------------------------------------------
            'ﾌｧﾝｸｼｮﾝキー
            '----------------------------------------------------------------------
            .CntFP.mcntFPintF_FUNC(0) = True

            .CntFP.mcntFPintF_FUNC(F終了) = True
            .CntFP.mcntFPstrL_NAME(F終了) = "F1" : .CntFP.mcntFPstrB_NAME(F終了) = "終了"
            .CntFP.mcntFPcolBColor(F終了) = Color.LightCoral : .CntFP.mcntFPcolFColor(F終了) = Color.Black

            .CntFP.mcntFPintF_FUNC(F中止) = True
            .CntFP.mcntFPstrL_NAME(F中止) = "F3" : .CntFP.mcntFPstrB_NAME(F中止) = "中止"
            .CntFP.mcntFPcolBColor(F中止) = Color.LightPink : .CntFP.mcntFPcolFColor(F中止) = Color.Red

            .CntFP.mcntFPintF_FUNC(F実行) = True
            .CntFP.mcntFPstrL_NAME(F実行) = "F12" : .CntFP.mcntFPstrB_NAME(F実行) = "実行"
            .CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke : .CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

            ' The snapshot is taken after index 0, F1, F3 and F12 have all been switched on.
            For lngcnt As Integer = 1 To C_MAX_Fkey
                Fkey(lngcnt) = .CntFP.mcntFPintF_FUNC(lngcnt)
            Next
            .CntFP.cntsubFP_Disp(cntFkeyPanel86.FPclick.SETTING)

        End With

        Call sub処理開始()


    End Sub


    Private Sub frmH0314MH_設定_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1..F12 become 1..12, the same numbers as F終了, F中止 and F実行.
        If (e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12) Then
            Me.CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If
    End Sub

    Private Sub frmH0314MH_設定_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub
    ''' <summary>
    ''' Fキーが押下されたときの処理
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        If e = F終了 Then                '終了（F1)
            '終了
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ' Edits are discarded because only fnc設定実行 writes to gudt項目Data.
            Me.Close()
        ElseIf e = F中止 Then        '中止（F3)
            '画面を読み直す
            Call subLoad設定()
        ElseIf e = F実行 Then           '実行(F12)
            ' Answering No to the confirmation also closes the form with Cancel instead of
            ' returning to editing; only Yes saves the values and returns Yes.
            If fnc設定実行() = True Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End If
    End Sub

    Private Sub sub処理開始()
        'パスワード画面を表示して、入力してもらう
        gobjPassWord.ShowDialog()
        ' Cancelling the password dialog still reaches this check, using whatever value
        ' mintPassWord holds.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            Dim strMsg As String = "パスワードが違います。処理を終了します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
        End If
    End Sub


    Private Sub subLoad設定()

        ' Each KeyCtrl value in this range needs a slot assigned in Load; an unassigned slot is
        ' Nothing, and using it here fails.
        For lngcnt As Integer = KeyCtrl.店舗 To KeyCtrl.伝票番号
            subSetComboBox(mcboUse(lngcnt), gudt項目Data(lngcnt).intLevel)
            subSetComboBox(mcboInit(lngcnt), gudt項目Data(lngcnt).intInit)

            Dim フォーカス As Integer = fncCheck_CInt(gudt項目Data(lngcnt).strNewSet.Trim)

            Select Case lngcnt
                Case KeyCtrl.店舗
                    ' Store and staff show the ini values rather than strNewSet, but fnc設定実行 saves
                    ' the displayed text of every slot into strNewSet, so saving copies these ini
                    ' values into strNewSet.
                    mtxtValue(lngcnt).Text = gintIni処理店舗.ToString
                Case KeyCtrl.担当者
                    mtxtValue(lngcnt).Text = glngIni担当者.ToString
                Case Else
                    mtxtValue(lngcnt).Text = gudt項目Data(lngcnt).strNewSet
            End Select

            ' A slot whose intFocus is 0 is never unchecked here, so after F3 a radio button
            ' checked earlier stays checked unless checking another radio button in its group
            ' clears it.
            If gudt項目Data(lngcnt).intFocus > 0 Then mrbn(lngcnt).Checked = True
        Next

    End Sub


    ''' <summary>
    ''' コンボボックスの値設定処理
    ''' </summary>
    ''' <param name="cmb">コンボボックス</param>
    ''' <param name="intValue">設定する値（ゼロは「しない」）</param>
    ''' <remarks></remarks>
    Private Sub subSetComboBox(cmb As ComboBox, intValue As Integer)
        ' Any nonzero value selects the first entry and zero selects the second, so the "use"
        ' choice must be listed first and "しない" second; for example, intLevel 2 selects index 0.
        If intValue <> 0 Then
            cmb.SelectedIndex = 0
        Else
            cmb.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' 実行してよろしいですか？
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fnc設定実行() As Boolean
        Dim strMsg As String = ""

        strMsg = "この設定に更新してもよろしいですか？　"
        If DialogResult.Yes <> MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
            Return False
        End If
        '設定された条件セット
        For lngcnt As Integer = KeyCtrl.店舗 To KeyCtrl.伝票番号
            With gudt項目Data(lngcnt)
                ' Xor 1 reverses subSetComboBox's mapping: index 0 gives 1 and index 1 gives 0, so
                ' a stored 2 loaded as index 0 is saved back as 1.
                .intLevel = (mcboUse(lngcnt).SelectedIndex Xor 1)
                .intInit = (mcboInit(lngcnt).SelectedIndex Xor 1)
                ' The checked row stores 1 and every other row stores 0.
                .intFocus = IIf(mrbn(lngcnt).Checked = True, 1, 0)
                .strNewSet = mtxtValue(lngcnt).Text
            End With
        Next lngcnt
        ' The new values exist only in gudt項目Data in memory at this point; the caller learns of
        ' the save through DialogResult.Yes.
        Return True
    End Function

End Class
