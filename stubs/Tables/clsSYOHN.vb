' 代替部品: 社内共通 DLL の商品マスタークラス clsSYOHN の代わり（PostgreSQL の SYOHN 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsSYOHN

    Public Class mclsSYOHN
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long             'ＪＡＮ
            Public mlngSCD As Long
            Public mstrNM As String
            Public mstrKANA As String
            Public mstrKIKAKU As String
            Public mintBUMON As Integer
            Public mintMAKER As Integer
            Public mintCLASS As Integer
            Public mintREPOT As Integer
            Public mstrHINBAN As String
            Public mstrCOLOR As String
            Public mstrSSIZE As String
            Public mintURITAX As Integer      '売上時税率区分
            Public mintSIRTAX As Integer      '仕入時税率区分
            Public mintITAK As Integer        '委託区分
            Public mintSETKUB As Integer
            Public mintNKUBN1 As Integer
            Public mintNKUBN2 As Integer
            Public mintPBAISU As Integer
            Public mintMIX As Integer
            Public mintTANABAN As Integer
            Public mlngTANTO As Long
            Public mintSYUKYU As Integer
            Public mdecDOSUU As Decimal
            Public mdecYOURYOU As Decimal
            Public mdecIRISUU As Decimal
            Public mintTANI As Integer
            Public mdecTEIKA As Decimal
            Public mdecIDKIN As Decimal
            Public mintSIIRE As Integer
            Public mdecUKINS As Decimal
            Public mdecUKIN As Decimal
            Public mdecDKINS As Decimal
            Public mdecDKIN As Decimal
            Public mintCOLONO As Integer
            Public mintSIZENO As Integer
            Public mintKISETU As Integer
            Public mintGENKA As Integer
            Public mintPRES As Integer
            Public mdecZKOSU As Decimal       '在庫数
            Public mdecSDKIN As Decimal       '標準原価
            Public mdecSDKINS As Decimal
            Public mdecBUDUMI_KIN As Decimal  '後払込額
            Public mintDELDATE As Integer
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSYOHN() As Data = New Data(0) {}
        ''' <summary>0 = 本部（店舗 0）の商品行を読む　1 = 指定された店舗の行を読む</summary>
        Public mintSyohnTenpoLock As Integer

        Public Sub sub商品_Clear_All()
            mudtSYOHN = New Data(0) {}
        End Sub

        ''' <summary>mudtSYOHN(0) の会社・店舗・JAN で読み、行の値を設定。True=登録あり</summary>
        Public Function fnc商品_get() As Boolean
            Dim udt As Data = mudtSYOHN(0)
            Dim row As DataRow = fncRow(mcnnMate, "select * from SYOHN where KAISYA = @p0 and TENPO = @p1 and CD = @p2",
                                        udt.mintKAISYA, If(mintSyohnTenpoLock = 1, udt.mintTENPO, 0), udt.mlngCD)
            If row Is Nothing Then Return False
            row("tenpo") = udt.mintTENPO      '店舗は呼出し側の値のまま
            mudtSYOHN(0) = fncRowToData(row, udt)
            Return True
        End Function
    End Class

End Namespace
