' 代替部品: 社内共通 DLL clsCommDB（端末設定ファイルと DB 接続の共通クラス）の代わり。
' 端末設定は実行フォルダの INI\端末設定.xml、接続先は PostgreSQL（Xmlオラクル の接続文字列）。
Imports System.IO
Imports System.Xml.Serialization
Imports Npgsql

Namespace clsCommDB

    ''' <summary>端末設定ファイルの内容（すべて文字列で保持）</summary>
    Public Class clsXml初期設定
        Public Xml会社 As String = "1"
        Public Xml店舗 As String = "1"
        Public Xml名称 As String = ""
        Public Xml端末 As String = "1"
        Public Xml端末名称 As String = ""
        Public Xml担当者 As String = "0"
        Public Xml複数起動 As String = "0"
        Public Xmlオラクル As String = ""
        Public XmlCSV_READ_PATH As String = ""
        Public XmlCSV_READ_PATHLast As String = ""
        Public XmlCSV_READ_Last As String = "0"
        Public XmlCSV_WRITE_PATH As String = ""
        Public XmlCSV_WRITE_PATHLast As String = ""
        Public XmlCSV_WRITE_Last As String = "0"
        Public XmlEXCEL_PATH As String = ""
        Public XmlPDF_PATH As String = ""
        Public XmlLOG_PATH As String = ""
        Public XmlLOG As String = ""
        Public Xml端末Level As String = "0"
        Public Xml担当Level As String = "0"
        Public XmlメンテMode As String = "0"
        Public Xml実行チェック As String = "False"
        Public XmlSuperPassWord As String = "0"
        Public XmlPrintNo As String = "0"
        Public Xml検索 As String = "0"
        Public Xml処理店舗 As String = "99999"
        Public Xml週開始曜日 As String = "0"
        Public Xmlプリンター As String = ""
        Public Xml合計検証 As String = "0"
        Public Xml複数実行 As String = "0"
        Public Xml履歴実行 As String = "0"
        Public XmlMATE As String = "0"
        Public Xml発仕分配 As String = "0"
        Public Xml伝票変更Pass As String = "0"
        Public Xml伝票削除Pass As String = "0"
        Public Xml下代表示 As String = "0"
        Public XmlSYS_TYPE As String = "0"
    End Class

    Public Class mclsCommDB

        Public Const C_FILE_初期設定 As String = "INI\端末設定.xml"

        Public mstrPATH As String = ""
        Public mstrPGMID As String = ""
        Public Xml初期設定 As New clsXml初期設定
        Public mcnnMate As New NpgsqlConnection()
        Public gintSYS_TYPE As Integer = 0
        Public mbln起動終了No_Log As Boolean = False
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mintKakuDoUpSEQ_999 As Integer

        Private Function fncFilePath() As String
            Return Path.Combine(mstrPATH, C_FILE_初期設定.Replace("\"c, Path.DirectorySeparatorChar))
        End Function

        ''' <summary>端末設定を読み込む。ファイルが無い・読めない時は False</summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            Dim objSer As New XmlSerializer(GetType(clsXml初期設定))
            Try
                Using sr As New StreamReader(fncFilePath(), System.Text.Encoding.UTF8)
                    Xml初期設定 = CType(objSer.Deserialize(sr), clsXml初期設定)
                End Using
            Catch ex As Exception
                Return False
            End Try
            gintSYS_TYPE = CInt(Val(Xml初期設定.XmlSYS_TYPE))
            mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
            Return True
        End Function

        ''' <summary>端末設定を書き戻す</summary>
        Public Sub psb共通終了()
            Dim objSer As New XmlSerializer(GetType(clsXml初期設定))
            Using sw As New StreamWriter(fncFilePath(), False, New System.Text.UTF8Encoding(False))
                objSer.Serialize(sw, Xml初期設定)
            End Using
        End Sub

        Public Function pfcDBOpen() As Boolean
            Try
                If mcnnMate.ConnectionString = "" Then mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>DB サーバーの日付（yyyyMMdd）と時刻（HHmmss）</summary>
        Public Function pfcGetSysdate() As Boolean
            Using cmd As New NpgsqlCommand("select to_char(localtimestamp, 'YYYYMMDD'), to_char(localtimestamp, 'HH24MISS')", mcnnMate)
                Using dr = cmd.ExecuteReader()
                    dr.Read()
                    mintSYSDATE = CInt(dr.GetString(0))
                    mintSYSDATE_Time = CInt(dr.GetString(1))
                End Using
            End Using
            Return True
        End Function

        ''' <summary>格下伝票番号の採番</summary>
        Public Function pfcGetKakuDoUpSEQ_999() As Boolean
            Using cmd As New NpgsqlCommand("select nextval('KAKUDOUP_SEQ')", mcnnMate)
                mintKakuDoUpSEQ_999 = CInt(cmd.ExecuteScalar())
            End Using
            Return True
        End Function

    End Class

End Namespace
