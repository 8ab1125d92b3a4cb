' Holds the designer-side declarations for the form frmH0314MH: its labels, NnsTextBox inputs,
' combo boxes, two Panel fields, two custom panel controls and a GcMultiRow detail grid with its
' template. The controls are WithEvents fields, so event handlers can attach to them with Handles
' clauses. The class also keeps a constant path to an XML definition file, flags for key
' navigation and check errors, an XmlData instance and a ConnectionState value. Dispose releases
' the components container before handing off to the base form.
Imports System.Windows.Forms
Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.MultiRow.InputMan
Imports System.Drawing
Imports GrapeCity.ActiveReports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmH0314MH
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents pnlKey As System.Windows.Forms.Panel
    Friend WithEvents lblTenpoCD As System.Windows.Forms.Label
    Friend WithEvents lblTenpoNM As System.Windows.Forms.Label
    Friend WithEvents lblTantoCD As System.Windows.Forms.Label
    Friend WithEvents lblTantoNM As System.Windows.Forms.Label
    Friend WithEvents lblSDate As System.Windows.Forms.Label
    Friend WithEvents lblBiko As System.Windows.Forms.Label
    Friend WithEvents txtBiko As NnsTextBox.NnsTextBox
    Friend WithEvents lblDenp As System.Windows.Forms.Label
    Friend WithEvents txtSDate As NnsTextBox.NnsTextBox
    Friend WithEvents txtDenp As NnsTextBox.NnsTextBox
    Friend WithEvents txtTenpo As NnsTextBox.NnsTextBox
    Friend WithEvents txtTanto As NnsTextBox.NnsTextBox
    Friend WithEvents lblKOSU As System.Windows.Forms.Label
    Friend WithEvents lblDKEI As System.Windows.Forms.Label
    Friend WithEvents lblUKEI As System.Windows.Forms.Label
    Friend WithEvents pnlTAIL As System.Windows.Forms.Panel
    Friend WithEvents lblTkosu As System.Windows.Forms.Label
    Friend WithEvents lblTUkei As System.Windows.Forms.Label
    Friend WithEvents lblTDkei As System.Windows.Forms.Label
    Friend WithEvents cboTenpo As System.Windows.Forms.ComboBox
    Friend WithEvents cboTanto As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents lblPrnTitle As System.Windows.Forms.Label
    Friend WithEvents txt値引率 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl値引率CD As System.Windows.Forms.Label
    Friend WithEvents lblPersent As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Detail grid from the GrapeCity MultiRow library; its cell layout comes from a template type
    ''' like the one in the next field.
    ''' </summary>
    Friend WithEvents mrsMeisai As GrapeCity.Win.MultiRow.GcMultiRow
    ''' <summary>
    ''' Template instance from the H0314MH root namespace; being a separate field lets code reach
    ''' the template object directly, not only through the grid.
    ''' </summary>
    Friend WithEvents Template_F0314F1 As Global.H0314MH.Template_H0314MH

    ''' <summary>
    ''' Relative path that starts with a backslash and points into an INI folder.
    ''' </summary>
    Private Const C_FILE_MyXML As String = "\INI\H0314MH_格下伝票入力.xml"

#Region "変数宣言"
    '------------------------------------------------------------------------------
    ' フォーム専用変数
    '------------------------------------------------------------------------------

    Private mblnChk_Cancel As Boolean                  ' 最終入力項目で戻るキーを押された場合 True
    Private mblnERR_On As Boolean                      ' チェックエラーでFalse 初期：True
    Private mblnFlgUpKey As Boolean                    ' Trueの時：↑キー値 , Falseの時：↓キー値

    '帳票物理名の取得
    Private mXml画面定義 As XmlData                 'XML画面定義クラス

    Private mIniCnnState As System.Data.ConnectionState

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when no designer components were added. It is
        ' released only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in every case so the base Form still frees its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
