Option Strict Off
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 画面をテストで動かすための下回り。画面は STA スレッドで開き、途中で出るメッセージボックスや
''' ダイアログにはタイマーから順に答える（答えが無い時はメッセージボックスは OK／既定、ダイアログは閉じる）。
''' </summary>
Public Module UiDriver

    ''' <summary>
    ''' Runs screen tests on their own STA thread. A Windows Forms timer checks every 50 ms for the
    ''' topmost visible modal form other than the main screen. It answers that form from a queue of
    ''' matcher and action pairs. When the head of the queue does not match, a message box gets its
    ''' default button and any other dialog is closed. The texts of the message boxes are kept in
    ''' Messages. RunUi clears the queue, Messages and any stored answer failure after each run,
    ''' then rethrows the failure to the test. Parallel test runs are disabled because all of this
    ''' state is shared.
    ''' </summary>
    Public Const C_TEST_DB As String = "Host=localhost;Port=5432;Database=h0314mh_test;Username=postgres;Password=postgres"

    ''' <summary>表示されたメッセージボックスの文言</summary>
    Public Messages As New List(Of String)
    ''' <summary>
    ''' Only the head is ever tested, so answers must be queued in the order their dialogs appear.
    ''' An unmatched head waits for a later dialog.
    ''' </summary>
    Private ReadOnly mqueAnswers As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private mfrmMain As Form
    ''' <summary>
    ''' The form already answered, which is skipped until it becomes hidden.
    ''' </summary>
    Private mfrmBusy As Form
    ''' <summary>
    ''' Keeps the first failure raised inside an answer until RunUi ends.
    ''' </summary>
    Private mexAnswer As Exception

    ''' <summary>次に開くモーダル画面（fncMatch が True のもの）への操作</summary>
    Public Sub Answer(ByVal fncMatch As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        mqueAnswers.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(fncMatch, act))
    End Sub

    ''' <summary>次のメッセージボックスを指定のボタンで閉じる</summary>
    Public Sub AnswerMessage(ByVal result As DialogResult)
        ' The match is by type name, and the texts are read from that form's private fields
        ' msgbox_text and buttons.
        Answer(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) subClickMessage(f, result))
    End Sub

    ''' <summary>次のダイアログ（型 T）に操作を行って閉じる</summary>
    Public Sub AnswerDialog(Of T As Form)(ByVal act As Action(Of T))
        Answer(Function(f) TypeOf f Is T,
               Sub(f)
                   ' Resets the result so the code afterwards can tell whether act set one.
                   ' Setting a result on a modal form closes it. If act did not, the form is
                   ' closed here.
                   f.DialogResult = DialogResult.None
                   act(DirectCast(f, T))
                   If f.Visible AndAlso f.DialogResult = DialogResult.None Then f.Close()
               End Sub)
    End Sub

    Private Sub subClickMessage(ByVal f As Form, ByVal result As DialogResult)
        Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
        Dim buttons = DirectCast(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
        For Each b In buttons
            ' Clicks the first button whose text equals the enum name, for example "No" for
            ' DialogResult.No. DialogResult.None clicks the first button present. If no button
            ' matches, the form is closed.
            If b IsNot Nothing AndAlso (b.Text = result.ToString OrElse result = DialogResult.None) Then b.PerformClick() : Return
        Next
        f.Close()
    End Sub

    ''' <summary>一番上のモーダル画面に次の答えを返す（答えは画面のメッセージ処理の中で行う）</summary>
    Private Sub subTick(ByVal sender As Object, ByVal e As EventArgs)
        Dim frmTop As Form = Nothing
        For Each f As Form In Application.OpenForms
            ' The last visible modal form in OpenForms order is taken as the top one.
            If f IsNot mfrmMain AndAlso f.Visible AndAlso f.Modal Then frmTop = f
        Next
        If frmTop Is Nothing OrElse frmTop Is mfrmBusy Then Return
        Dim act As Action(Of Form)
        If mqueAnswers.Count > 0 AndAlso mqueAnswers.Peek().Key(frmTop) Then
            act = mqueAnswers.Dequeue().Value
        ElseIf frmTop.GetType().Name = "MessageBoxForm" Then
            act = Sub(f) subClickMessage(f, DialogResult.None)
        Else
            act = Sub(f) f.Close()
        End If
        '答えた画面は閉じる（見えなくなる）まで二度は答えない
        mfrmBusy = frmTop
        Dim h As EventHandler = Nothing
        ' Clears the busy mark once the answered form hides, and detaches itself so it runs only
        ' once.
        h = Sub(s2, e2)
                If frmTop.Visible Then Return
                RemoveHandler frmTop.VisibleChanged, h
                If mfrmBusy Is frmTop Then mfrmBusy = Nothing
            End Sub
        AddHandler frmTop.VisibleChanged, h
        ' Posted to the form's message queue, so the tick returns first and the answer runs inside
        ' the modal loop.
        frmTop.BeginInvoke(New Action(Sub()
                                          Try
                                              act(frmTop)
                                          Catch ex As Exception
                                              '答えの中で失敗した時はテストの失敗として後で返す
                                              If mexAnswer Is Nothing Then mexAnswer = ex
                                              ' After a failure, later dialogs get the default
                                              ' handling. Closing the form ends its modal loop so
                                              ' the test can run to its end.
                                              mqueAnswers.Clear()
                                              frmTop.Close()
                                          End Try
                                      End Sub))
    End Sub

    ''' <summary>画面の操作を STA スレッドで行う（例外はテストへ戻す）</summary>
    Public Sub RunUi(ByVal act As Action)
        Dim exError As Exception = Nothing
        Dim th As New Thread(Sub()
                                 ' Created on the UI thread so its ticks are handled by that
                                 ' thread's message loops, both modal loops and Pump.
                                 Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler tmr.Tick, AddressOf subTick
                                 tmr.Start()
                                 Try
                                     act()
                                 Catch ex As Exception
                                     exError = ex
                                 Finally
                                     tmr.Stop()
                                     ' Copied to a list first because disposing forms changes
                                     ' OpenForms.
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         f.Dispose()
                                     Next
                                 End Try
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        Messages.Clear()
        mqueAnswers.Clear()
        ' A failure inside an answer takes precedence over one from the action.
        If mexAnswer IsNot Nothing Then exError = mexAnswer
        mexAnswer = Nothing
        ' The inner exception text is put into the message so its original stack trace is
        ' reported.
        If exError IsNot Nothing Then Throw New Exception(exError.ToString, exError)
    End Sub

    ''' <summary>イベントを処理しながら待つ</summary>
    Public Sub Pump(Optional ByVal intMs As Integer = 200)
        ' Loops at least once, handling messages every 10 ms until the time is up.
        Dim dteEnd = Date.Now.AddMilliseconds(intMs)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Date.Now < dteEnd
    End Sub

    ''' <summary>端末設定と画面定義を実行フォルダに置き、テスト用 DB を向けて本画面を開く</summary>
    Public Function StartMain(Optional ByVal strSetting As String = "", Optional ByVal strValue As String = "",
                              Optional ByVal blnNewFiles As Boolean = True) As frmH0314MH
        ' Must run inside RunUi because it shows a form on the calling thread.
        If blnNewFiles Then subPrepareFiles(strSetting, strValue)
        ' Cleared so that an object left by an earlier test is not carried into this one.
        gobjCommDB = Nothing
        Dim frm As New frmH0314MH
        mfrmMain = frm
        frm.Show()
        ' Gives load-time work and any startup dialogs time to be answered before the test goes
        ' on.
        Pump(500)
        Return frm
    End Function

    Private Sub subPrepareFiles(ByVal strSetting As String, ByVal strValue As String)
        Dim strFrom = AppDomain.CurrentDomain.BaseDirectory
        For Each strDir In {"INI", "Label"}
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, strDir))
            For Each strFile In Directory.GetFiles(Path.Combine(strFrom, strDir))
                Dim strTo = Path.Combine(Application.StartupPath, strDir, Path.GetFileName(strFile))
                ' The copy is skipped when the source and target are the same file.
                If Path.GetFullPath(strFile) <> Path.GetFullPath(strTo) Then File.Copy(strFile, strTo, True)
            Next
        Next
        Dim strIni = Path.Combine(Application.StartupPath, "INI", "端末設定.xml")
        ' Rebuilt from the source copy on every start, so a setting changed for one test does not
        ' carry into the next.
        Dim doc = XDocument.Load(Path.Combine(strFrom, "INI", "端末設定.xml"))
        doc.Root.Element("Xmlオラクル").Value = C_TEST_DB
        ' The named element must already exist in the setting file.
        If strSetting <> "" Then doc.Root.Element(strSetting).Value = strValue
        doc.Save(strIni)
    End Sub

    ''' <summary>キー操作（コントロールの KeyDown を起こす）</summary>
    Public Sub Key(ByVal ctl As Control, ByVal k As Keys)
        ' Calls the protected OnKeyDown so the KeyDown handlers run as for a real key, then lets
        ' the result settle for 100 ms.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New KeyEventArgs(k)})
        Pump(100)
    End Sub

    ''' <summary>文字キー（KeyPress）を送り、受け付けなかった時 True</summary>
    Public Function KeyPress(ByVal ctl As Control, ByVal c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {e})
        ' Handled set by a handler means the character was refused.
        Return e.Handled
    End Function

    ''' <summary>入力欄を離れた時の Validated を起こす</summary>
    Public Sub Validated(ByVal ctl As Control)
        GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
        Pump(50)
    End Sub

    ''' <summary>画面の中のコントロール（型と条件で探す）</summary>
    Public Function Find(Of T As Control)(ByVal ctl As Control, Optional ByVal fnc As Func(Of T, Boolean) = Nothing) As T
        ' Depth-first search that returns the first match in pre-order, or Nothing when there is
        ' none.
        For Each c As Control In ctl.Controls
            If TypeOf c Is T AndAlso (fnc Is Nothing OrElse fnc(DirectCast(c, T))) Then Return DirectCast(c, T)
            Dim found = Find(Of T)(c, fnc)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>テスト用 DB に SQL を実行し、最初の値を返す</summary>
    Public Function Sql(ByVal strSQL As String) As Object
        ' Opens a new connection for each call. ExecuteScalar gives the first column of the first
        ' row. Statements separated by semicolons run together, as in subCleanUp.
        Using cnn As New NpgsqlConnection(C_TEST_DB)
            cnn.Open()
            Using cmd As New NpgsqlCommand(strSQL, cnn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
