Option Strict Off
Imports System.IO

''' <summary>設定と終了</summary>
Public Class SettingsTests

    ''' <summary>
    ''' The screen definition file that the settings dialog writes and these tests read back.
    ''' </summary>
    Private ReadOnly mstrXml As String = Path.Combine(Application.StartupPath, "INI", "H0314MH_格下伝票入力.xml")

    Private Sub subPassWord(ByVal intPass As Integer)
        AnswerDialog(Of cls共通.mFrmPassWord)(Sub(f) f.mintPassWord = intPass)
    End Sub

    Private Sub subOpenSettings(ByVal frm As frmH0314MH)
        ' Shift alone, then Shift+F5, opens the settings after the password dialog that was queued
        ' first.
        Key(frm, Keys.ShiftKey)
        Key(frm, Keys.F5 Or Keys.Shift)
    End Sub

    ''' <summary>
    ''' Password 9999 opens the settings, and the rate line is set to unused with a value of 85. The
    ''' saved file and the main screen are checked after Shift+F5.
    ''' </summary>
    <Fact>
    Public Sub 設定を保存すると画面定義に書かれ画面が従う()
        RunUi(Sub()
                  Dim frm = StartMain()
                  subPassWord(9999)
                  ' The slip number element is read before saving so the test can show that saving
                  ' leaves it unchanged.
                  Dim strDenp = XDocument.Load(mstrXml).Root.Element("Xml伝票番号").Value
                  Dim strSDate As String = ""
                  AnswerDialog(Of frmH0314MH_設定)(Sub(f)
                                                      strSDate = f.txtValue9.Text        '処理日付の行
                                                      f.cmbUse12.SelectedIndex = 1       '掛率の行：使用しない
                                                      f.txtValue12.Text = "85"           '掛率の行：初期値
                                                      ' The Yes answer is queued inside the dialog
                                                      ' callback, before the F12 that asks for
                                                      ' confirmation.
                                                      AnswerMessage(DialogResult.Yes)    'この設定に更新してもよろしいですか？
                                                      Key(f, Keys.F12)
                                                  End Sub)
                  subOpenSettings(frm)
                  Dim xml = XDocument.Load(mstrXml).Root
                  Assert.Equal("1", strSDate)
                  ' The saved line right-aligns 85 in an eight-character field after the fixed
                  ' fields.
                  Assert.StartsWith("掛　率:,0000,0001,0003,0001,00000,      85,", xml.Element("Xml値引率").Value)
                  Assert.Equal(strDenp, xml.Element("Xml伝票番号").Value)
                  ' The rate box is hidden but still holds 85 as its initial value.
                  Assert.False(frm.txt値引率.Visible)
                  Assert.True(frm.txtBiko.Visible)
                  Assert.Equal("85", frm.txt値引率.Text)
              End Sub)
    End Sub

    ''' <summary>
    ''' A wrong password stops with a message and no dialog opens. With the right password, F1
    ''' leaves the dialog, so the changed combo is never saved and the file text stays the same.
    ''' </summary>
    <Fact>
    Public Sub パスワード違いとF1では設定を変えない()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strBefore = File.ReadAllText(mstrXml)
                  subPassWord(1)
                  AnswerMessage(DialogResult.OK)
                  subOpenSettings(frm)
                  Assert.Equal("パスワードが違います。処理を終了します。", Messages.Last)
                  subPassWord(9999)
                  AnswerDialog(Of frmH0314MH_設定)(Sub(f)
                                                      f.cmbUse12.SelectedIndex = 1
                                                      Key(f, Keys.F1)
                                                  End Sub)
                  subOpenSettings(frm)
                  Assert.Equal(strBefore, File.ReadAllText(mstrXml))
                  Assert.True(frm.txt値引率.Visible)
              End Sub)
    End Sub

    ''' <summary>
    ''' Changing the person to 2 and closing with F1 writes that person to 端末設定.xml, and a second
    ''' start shows that person.
    ''' </summary>
    <Fact>
    Public Sub 終了すると担当者を端末設定に残し次の起動で使う()
        RunUi(Sub()
                  Dim frm = StartMain()
                  PickMaster(2)
                  subPassWord(1234)
                  Key(frm, Keys.ShiftKey)
                  Key(frm, Keys.F1 Or Keys.Shift)
                  ' Keys.ShiftKey Or Keys.None equals Keys.ShiftKey, so this sends Shift on its
                  ' own again.
                  Key(frm, Keys.ShiftKey Or Keys.None)
                  frm.CntFP.cntsubFP_Disp(1)
                  Key(frm, Keys.F1)
                  ' The form counts as closed if it is either disposed or hidden.
                  Assert.True(frm.IsDisposed OrElse Not frm.Visible)
                  Assert.Contains("<Xml担当者>2</Xml担当者>", File.ReadAllText(Path.Combine(Application.StartupPath, "INI", "端末設定.xml")))
                  ' The second start passes blnNewFiles False and is expected to show the person
                  ' saved by the first run.
                  Dim frm2 = StartMain(blnNewFiles:=False)
                  Assert.Equal("佐藤 花子", frm2.lblTantoNM.Text)
                  Assert.Equal("2", frm2.txtTanto.Text)
              End Sub)
    End Sub

End Class
