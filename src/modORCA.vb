''' <summary>
''' ORCAの接続設定とデータベース処理
''' </summary>
''' <remarks></remarks>
Module modORCA

    ' 接続設定（プログラムと同じフォルダの設定ファイル）
    Public Const ORCA_SETTING_FILE As String = "ORCASetting.ini"
    ''' <summary>
    ''' An empty address means no setting has been read yet; the port starts at PostgreSQL's usual
    ''' 5432.
    ''' </summary>
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = "5432"
    Public strORCADBName As String = ""
    Public strORCAUser As String = ""
    Public strORCAPassword As String = ""

    ' 接続
    Public strNpgsqlConnection As String
    ''' <summary>
    ''' One connection, one command and one reader are shared by every query in this module;
    ''' NpgsqlCmd and NpgsqlConn must be set up before Execute_QueryNpgSQL runs.
    ''' </summary>
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlConnOpen As Boolean
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader

    ' ORCAの診療科（1～intORCAKaCount）
    Public intORCAKaCount As Integer
    ''' <summary>
    ''' Slot 0 is never filled, so department i sits at index i, from 1 to the count.
    ''' </summary>
    Public strORCAKaCode(0) As String
    Public strORCAKaName(0) As String

    ''' <summary>
    ''' 設定ファイルからORCAの接続設定を読む（無ければサーバは空文字）
    ''' </summary>
    Public Function Get_Sys_ORCA2() As Integer
        Dim strFile As String = Get_AppPath2() & "\" & ORCA_SETTING_FILE
        Dim aryItem() As String

        ' Only the address is reset, so a missing file leaves it empty while the other fields keep
        ' their earlier values.
        strORCAIPAddress = ""
        If Not System.IO.File.Exists(strFile) Then
            Return 1
        End If

        For Each strLine As String In System.IO.File.ReadAllLines(strFile)
            ' The split stops at the first "=", so a password that contains "=" stays whole. Lines
            ' with no "=" and unknown keys are skipped, and a repeated key keeps its last value.
            aryItem = strLine.Split({"="c}, 2)
            If aryItem.Length = 2 Then
                Select Case aryItem(0)
                    Case "IPAddress" : strORCAIPAddress = aryItem(1)
                    Case "Port" : strORCAPort = aryItem(1)
                    Case "DBName" : strORCADBName = aryItem(1)
                    Case "User" : strORCAUser = aryItem(1)
                    Case "Password" : strORCAPassword = aryItem(1)
                End Select
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' ORCAの接続設定を設定ファイルに書く
    ''' </summary>
    Public Function Put_Sys_ORCA2() As Integer
        ' The file is overwritten each time. Exceptions reach the caller, and frmORCASetting2_2
        ' shows them to the user.
        System.IO.File.WriteAllLines(Get_AppPath2() & "\" & ORCA_SETTING_FILE, {
            "IPAddress=" & strORCAIPAddress,
            "Port=" & strORCAPort,
            "DBName=" & strORCADBName,
            "User=" & strORCAUser,
            "Password=" & strORCAPassword})

        Return 0
    End Function

    ''' <summary>
    ''' 接続設定からNpgsqlの接続文字列を作る
    ''' </summary>
    Public Function Create_Connection_Npgsql2() As String
        Dim objBuilder As New Npgsql.NpgsqlConnectionStringBuilder

        objBuilder.Host = strORCAIPAddress
        ' A port that is not numeric makes CInt throw before any connection is tried.
        objBuilder.Port = CInt(strORCAPort)
        objBuilder.Database = strORCADBName
        objBuilder.Username = strORCAUser
        objBuilder.Password = strORCAPassword

        Return objBuilder.ConnectionString
    End Function

    ''' <summary>
    ''' SQLを実行する（intMode 1:結果をNpgsqlDataRdrに残す それ以外:更新）
    ''' </summary>
    Public Function Execute_QueryNpgSQL(strSQL As String, intMode As Integer) As Integer
        ' 一つの接続で開けるリーダーは一つ
        If NpgsqlDataRdr IsNot Nothing Then
            ' A reader left open by an earlier mode-1 query is closed here, before the command
            ' runs again.
            NpgsqlDataRdr.Close()
            NpgsqlDataRdr = Nothing
        End If

        NpgsqlCmd.Connection = NpgsqlConn
        NpgsqlCmd.CommandText = strSQL
        ' In mode 1 the reader is left open; the caller reads it and must close it.
        If intMode = 1 Then
            NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
            Return 0
        End If

        ' In every other mode the result is the number of rows the statement affected.
        Return NpgsqlCmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' ORCAの診療科を読み込み、件数を返す
    ''' </summary>
    Public Function ORCA_Get_Ka_Data() As Integer
        Dim intCount As Integer = 0

        ReDim strORCAKaCode(0)
        ReDim strORCAKaName(0)
        ' Parameters left from earlier queries are cleared first. They are cleared again once the
        ' reader exists, so they do not leak into the next query.
        NpgsqlCmd.Parameters.Clear()
        NpgsqlCmd.Parameters.AddWithValue("kanricd", "1005")
        Execute_QueryNpgSQL("SELECT kbncd, kanritbl FROM tbl_syskanri WHERE kanricd = @kanricd ORDER BY kbncd", 1)
        NpgsqlCmd.Parameters.Clear()

        Do While NpgsqlDataRdr.Read()
            intCount = intCount + 1
            ' Each row grows both arrays by one, and the count is used as the index, so slot 0
            ' stays empty.
            ReDim Preserve strORCAKaCode(intCount)
            ReDim Preserve strORCAKaName(intCount)
            strORCAKaCode(intCount) = NpgsqlDataRdr("kbncd").ToString.Trim
            ' 診療科名は管理テーブルの先頭
            strORCAKaName(intCount) = NpgsqlDataRdr("kanritbl").ToString.Trim.Split({" "c, "　"c})(0)
        Loop
        NpgsqlDataRdr.Close()

        Return intCount
    End Function

    ''' <summary>
    ''' 診療科コードから診療科名（無ければ空文字）
    ''' </summary>
    Public Function ORCA_Get_KaName(strCode As String) As String
        ' Before ORCA_Get_Ka_Data has run only slot 0 exists, so the loop does not run and the
        ' result is empty.
        For i As Integer = 1 To UBound(strORCAKaCode)
            If strORCAKaCode(i) = strCode Then
                Return strORCAKaName(i)
            End If
        Next

        Return ""
    End Function

End Module
