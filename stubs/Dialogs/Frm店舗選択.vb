' 代替部品: 社内共通 DLL の店舗選択画面 Frm店舗選択 の代わり。
' 会社の店舗（コード mintTenpo_S～mintTenpo_E）をチェック付きで一覧し、チェックした店舗を返す。
Imports Npgsql

Namespace Frm店舗選択

    Public Class mFrm店舗選択
        Inherits cls共通.frm選択Base

        Public Structure udtTENPO_SET
            Public blnTSEL As Boolean
            Public intCd As Integer
            Public strTNM As String
        End Structure

#Region "入出力"

        Public mcnnMate As NpgsqlConnection
        Public gobjcommDB As clsCommDB.mclsCommDB
        ''' <summary>1 = 複数選択可、それ以外は 1 店舗だけ</summary>
        Public mint店舗選択 As Integer
        ''' <summary>現在の選択の名称（そのまま表示）</summary>
        Public mstr名称 As String = ""
        Public mintTenpo_S As Integer
        Public mintTenpo_E As Integer

        Public mblnOutFlag As Boolean
        ''' <summary>一覧した店舗（0～mintTenpo_Max-1）、blnTSEL = チェックあり</summary>
        Public mudtTENPO_SET() As udtTENPO_SET = {}
        Public mintTenpo_Max As Integer

#End Region

        Private WithEvents clbTenpo As New CheckedListBox
        Private mdtbTenpo As New DataTable

        Public Sub New()
            Me.Text = "店舗選択"
            Me.Size = New Size(360, 460)
            clbTenpo.CheckOnClick = True
            clbTenpo.IntegralHeight = False
            subAddBody(clbTenpo)
        End Sub

        Protected Overrides Sub subOpen()
            mblnOutFlag = False
            lblCond.Text = "選択中: " & mstr名称

            mdtbTenpo = fncGetTable(If(mcnnMate, gobjcommDB.mcnnMate),
                                    "select CD, NM from TENPO where KAISYA = @kaisya and CD between @s and @e order by CD",
                                    New NpgsqlParameter("kaisya", CInt(Val(gobjcommDB.Xml初期設定.Xml会社))),
                                    New NpgsqlParameter("s", mintTenpo_S), New NpgsqlParameter("e", mintTenpo_E))
            clbTenpo.Items.Clear()
            For Each row As DataRow In mdtbTenpo.Rows
                clbTenpo.Items.Add(Format(row("CD"), "0").PadLeft(5) & "  " & row("NM").ToString())
            Next
            lblCount.Text = clbTenpo.Items.Count.ToString("#,##0") & " 件"
            Me.ActiveControl = clbTenpo
        End Sub

        ''' <summary>1 店舗だけの時は、チェックした店舗以外のチェックを外す</summary>
        Private Sub clbTenpo_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles clbTenpo.ItemCheck
            If mint店舗選択 = 1 OrElse e.NewValue <> CheckState.Checked Then Return
            For Each i As Integer In clbTenpo.CheckedIndices.Cast(Of Integer)().ToList()
                If i <> e.Index Then clbTenpo.SetItemChecked(i, False)
            Next
        End Sub

        Protected Overrides Sub subOK()
            mintTenpo_Max = mdtbTenpo.Rows.Count
            ReDim mudtTENPO_SET(mintTenpo_Max - 1)
            For i As Integer = 0 To mintTenpo_Max - 1
                mudtTENPO_SET(i).blnTSEL = clbTenpo.GetItemChecked(i)
                mudtTENPO_SET(i).intCd = CInt(mdtbTenpo.Rows(i)("CD"))
                mudtTENPO_SET(i).strTNM = mdtbTenpo.Rows(i)("NM").ToString()
            Next
            mblnOutFlag = True
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

    End Class

End Namespace
