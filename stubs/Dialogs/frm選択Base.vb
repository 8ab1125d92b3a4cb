' 代替部品: 社内共通 DLL の選択画面（マスター検索・伝票検索・商品検索・店舗選択・パスワード入力）が
' 共通に持つ骨組みの代わり。上に条件表示、下に 確定/キャンセル、Enter で確定、Esc で取消。
' frm一覧選択Base はその上に 検索欄 と 一覧（ListView）を持つ。
Imports Npgsql

Namespace cls共通

    ''' <summary>条件表示・本体・確定/キャンセル ボタンの画面</summary>
    Public MustInherit Class frm選択Base
        Inherits Form

        Protected lblCond As New Label
        Protected pnlBtn As New Panel
        Protected lblCount As New Label
        Protected btnOK As New Button
        Protected btnCancel As New Button

#Region "画面構築"

        Public Sub New()
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MinimizeBox = False
            Me.MaximizeBox = False
            Me.ShowInTaskbar = False
            Me.Size = New Size(440, 460)

            lblCond.Dock = DockStyle.Top
            lblCond.Height = 26
            lblCond.TextAlign = ContentAlignment.MiddleLeft
            lblCond.Padding = New Padding(8, 0, 0, 0)

            pnlBtn.Dock = DockStyle.Bottom
            pnlBtn.Height = 44
            lblCount.Location = New Point(8, 14)
            lblCount.AutoSize = True
            btnCancel.Text = "キャンセル"
            btnOK.Text = "確定"
            For Each btn As Button In {btnCancel, btnOK}
                btn.Size = New Size(100, 30)
                btn.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            Next
            btnCancel.Location = New Point(pnlBtn.Width - 108, 7)
            btnOK.Location = New Point(pnlBtn.Width - 214, 7)
            pnlBtn.Controls.AddRange({btnOK, btnCancel, lblCount})
            AddHandler btnOK.Click, Sub() subOK()
            AddHandler btnCancel.Click, Sub() subCancel()

            Me.Controls.Add(lblCond)
            Me.Controls.Add(pnlBtn)
        End Sub

        ''' <summary>本体（一覧など）を条件表示とボタンの間いっぱいに置く</summary>
        Protected Sub subAddBody(ByVal ctl As Control)
            ctl.Dock = DockStyle.Fill
            Me.Controls.Add(ctl)
            ctl.BringToFront()
        End Sub

#End Region

#Region "表示・確定・取消"

        ''' <summary>表示のたびに出力を初期化し、内容を読み直す</summary>
        Protected MustOverride Sub subOpen()

        Protected MustOverride Sub subOK()

        Protected Overridable Sub subCancel()
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Me.Visible Then subOpen()
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Enter
                    If TypeOf Me.ActiveControl Is Button Then
                        DirectCast(Me.ActiveControl, Button).PerformClick()
                    Else
                        subEnter()
                    End If
                    Return True
                Case Keys.Escape
                    subCancel()
                    Return True
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>ボタン以外で Enter を押した時（既定は確定）</summary>
        Protected Overridable Sub subEnter()
            subOK()
        End Sub

#End Region

#Region "DB"

        ''' <summary>パラメータ付き SQL の結果を表に読む。失敗時はメッセージを出して空の表</summary>
        Protected Shared Function fncGetTable(ByVal cnn As NpgsqlConnection, ByVal strSQL As String,
                                              ByVal ParamArray prms() As NpgsqlParameter) As DataTable
            Dim dtb As New DataTable
            Try
                If cnn.State <> ConnectionState.Open Then cnn.Open()
                Using cmd As New NpgsqlCommand(strSQL, cnn)
                    cmd.Parameters.AddRange(prms)
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(dtb)
                    End Using
                End Using
            Catch ex As Exception
                MessageBox.Show("データの読み込みに失敗しました。" & vbCrLf & ex.Message, "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Return dtb
        End Function

#End Region

    End Class

    ''' <summary>検索欄で絞り込める一覧（ListView）から選ぶ画面</summary>
    Public MustInherit Class frm一覧選択Base
        Inherits frm選択Base

        Protected pnlFind As New Panel
        Protected lblFind As New Label
        Protected txtFind As New TextBox
        Protected lvwList As New ListView

        ''' <summary>一覧の元データ（列名は SQL の別名）</summary>
        Protected mdtbList As New DataTable
        ''' <summary>True = 入力のたびに コード・名称 を含む行へ絞り込む</summary>
        Protected mblnLiveFilter As Boolean = True

        Private ReadOnly mlstCol As New List(Of String)
        Private ReadOnly mlstFmt As New List(Of String)

#Region "画面構築"

        Public Sub New()
            pnlFind.Dock = DockStyle.Top
            pnlFind.Height = 34
            lblFind.Text = "検索:"
            lblFind.SetBounds(8, 9, 50, 20)
            txtFind.SetBounds(60, 6, pnlFind.Width - 68, 24)
            txtFind.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            pnlFind.Controls.AddRange({lblFind, txtFind})
            Me.Controls.Add(pnlFind)
            pnlFind.BringToFront()

            lvwList.View = View.Details
            lvwList.FullRowSelect = True
            lvwList.GridLines = True
            lvwList.HideSelection = False
            lvwList.MultiSelect = False
            subAddBody(lvwList)

            AddHandler txtFind.TextChanged, Sub() If mblnLiveFilter Then subFillList()
            AddHandler txtFind.KeyDown, AddressOf txtFind_KeyDown
            AddHandler lvwList.DoubleClick, Sub() subOK()
        End Sub

        ''' <summary>一覧の列を定義し直す。strFmt を指定した列は右寄せで Format する</summary>
        Protected Sub subSetColumns(ByVal ParamArray cols()() As String)
            lvwList.Columns.Clear()
            mlstCol.Clear()
            mlstFmt.Clear()
            For Each c As String() In cols
                ' c = { 列名, 見出し, 幅, 書式 }
                Dim strFmt As String = If(c.Length > 3, c(3), "")
                lvwList.Columns.Add(c(1), CInt(c(2)), If(strFmt = "", HorizontalAlignment.Left, HorizontalAlignment.Right))
                mlstCol.Add(c(0))
                mlstFmt.Add(strFmt)
            Next
        End Sub

#End Region

#Region "一覧"

        ''' <summary>mdtbList を一覧に出す（検索欄の文字を含む行だけ）。先頭行を選択</summary>
        Protected Sub subFillList()
            Dim strFind As String = If(mblnLiveFilter, txtFind.Text.Trim(), "")
            lvwList.BeginUpdate()
            lvwList.Items.Clear()
            For Each row As DataRow In mdtbList.Rows
                Dim strCells As New List(Of String)
                For i As Integer = 0 To mlstCol.Count - 1
                    Dim v As Object = row(mlstCol(i))
                    strCells.Add(If(mlstFmt(i) = "" OrElse IsDBNull(v), v.ToString(), Format(v, mlstFmt(i))))
                Next
                If strFind <> "" AndAlso Not strCells.Any(Function(s) s.IndexOf(strFind, StringComparison.OrdinalIgnoreCase) >= 0) Then
                    Continue For
                End If
                Dim itm As New ListViewItem(strCells.ToArray())
                itm.Tag = row
                lvwList.Items.Add(itm)
            Next
            lvwList.EndUpdate()
            If lvwList.Items.Count > 0 Then
                lvwList.Items(0).Selected = True
                lvwList.Items(0).Focused = True
            End If
            lblCount.Text = lvwList.Items.Count.ToString("#,##0") & " 件"
        End Sub

        Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Down AndAlso lvwList.Items.Count > 0 Then
                lvwList.Focus()
                e.Handled = True
            End If
        End Sub

#End Region

#Region "確定"

        ''' <summary>選んだ行を出力にする（行は 1 行以上）</summary>
        Protected MustOverride Sub subPick(ByVal rows As List(Of DataRow))

        Protected Overrides Sub subOK()
            Dim rows As List(Of DataRow) =
                lvwList.SelectedItems.Cast(Of ListViewItem)().Select(Function(itm) DirectCast(itm.Tag, DataRow)).ToList()
            If rows.Count = 0 Then
                Beep()
                Return
            End If
            subPick(rows)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        ''' <summary>Enter: 検索欄では subFindEnter、それ以外は確定</summary>
        Protected Overrides Sub subEnter()
            If txtFind.Focused Then
                subFindEnter()
            Else
                subOK()
            End If
        End Sub

        ''' <summary>検索欄で Enter（既定は選択中の行で確定）</summary>
        Protected Overridable Sub subFindEnter()
            subOK()
        End Sub

#End Region

    End Class

End Namespace
