' 代替部品: 社内共通部品 cntHeadPanel / cntHeadPanel86（画面上部の見出しパネル）の代わり（UserControl による簡易実装）

Namespace cntHaedPanel

    ''' <summary>見出し（タイトル・プログラムID・バージョン・店舗・端末・担当者）を表示するパネル</summary>
    Public Class cntHeadPanel
        Inherits UserControl

        ''' <summary>0 タイトル、1 プログラムID、2 バージョン、3 店舗見出し、4 店舗、5 端末見出し、6 端末、7 担当者見出し、8 担当者コード、9 担当者名</summary>
        Public mcntHP_NAME(9) As String

        Private ReadOnly mlblName(9) As Label

        Public Sub New()
            For intI As Integer = 0 To 9
                Dim lbl As New Label
                lbl.UseMnemonic = False
                lbl.AutoEllipsis = True
                lbl.TextAlign = ContentAlignment.MiddleLeft
                lbl.Font = New Font(Font.FontFamily, 11.0!)
                Select Case intI
                    Case 0
                        lbl.Font = New Font(Font.FontFamily, 18.0!, FontStyle.Bold)
                        lbl.BackColor = Color.MidnightBlue
                        lbl.ForeColor = Color.White
                        lbl.TextAlign = ContentAlignment.MiddleCenter
                    Case 1, 2
                        lbl.BackColor = Color.LightSteelBlue
                        lbl.TextAlign = ContentAlignment.MiddleCenter
                    Case 3, 5, 7
                        lbl.BorderStyle = BorderStyle.Fixed3D
                        lbl.TextAlign = ContentAlignment.MiddleRight
                    Case Else
                        lbl.BorderStyle = BorderStyle.Fixed3D
                        lbl.BackColor = Color.FromArgb(192, 255, 255)
                End Select
                mlblName(intI) = lbl
                Controls.Add(lbl)
            Next
            Size = New Size(1012, 96)
            mcntHP_Init()
        End Sub

        ''' <summary>表示内容をクリア</summary>
        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
                mlblName(intI).Text = ""
            Next
        End Sub

        ''' <summary>mcntHP_NAME の内容を表示</summary>
        Public Sub mcntHP_Disp()
            For intI As Integer = 0 To 9
                mlblName(intI).Text = mcntHP_NAME(intI) & ""
            Next
            Refresh()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Const M As Integer = 4, G As Integer = 2
            Dim intRowH As Integer = 26
            Dim intTitleH As Integer = Math.Max(20, Height - intRowH - 3 * M)
            Dim intIdW As Integer = 180
            ' 上段: タイトル ／ プログラムID・バージョン
            mlblName(0).SetBounds(M, M, Math.Max(10, Width - 2 * M - intIdW - G), intTitleH)
            mlblName(1).SetBounds(Width - M - intIdW, M, intIdW, intTitleH \ 2)
            mlblName(2).SetBounds(Width - M - intIdW, M + intTitleH \ 2, intIdW, intTitleH - intTitleH \ 2)
            ' 下段（右寄せ）: 店舗・端末・担当者（見出しと値）
            Dim intW() As Integer = {0, 0, 0, 96, 72, 96, 56, 80, 72, 240}
            Dim intX As Integer = Math.Max(M, Width - M - intW.Sum() - 16)
            For intI As Integer = 3 To 9
                mlblName(intI).SetBounds(intX, Height - M - intRowH, intW(intI), intRowH)
                intX += intW(intI) + If(intI = 4 OrElse intI = 6, 8, 0)
            Next
        End Sub

    End Class

End Namespace

Namespace cntHaedPanel86

    ''' <summary>設定画面用の見出しパネル（表示内容は cntHeadPanel と同じ）</summary>
    Public Class cntHeadPanel86
        Inherits cntHaedPanel.cntHeadPanel
    End Class

End Namespace
