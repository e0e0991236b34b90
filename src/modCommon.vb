''' <summary>
''' フォーム間で共有する値と共通処理
''' </summary>
''' <remarks></remarks>
Module modCommon

    ' 病名参照
    Public intNowByomeiNumber As Integer
    Public objMotoByomei As Control

    ' 簡易パス（-1:終了 0:試用中 1:正規ユーザ）
    Public intUserComplet As Integer
    ''' <summary>
    ''' This is the length of the trial in days; frmKaniPass subtracts the days since the first
    ''' start from it.
    ''' </summary>
    Public intFreeDay As Integer
    ''' <summary>
    ''' These three values are passed unchanged to KaniPassServer.Check_Pass together with the
    ''' entered pass.
    ''' </summary>
    Public strProductID1 As String
    Public strProductID2 As String
    Public intPassHoushiki As Integer
    ''' <summary>
    ''' frmKaniPass opens this address from its link for buying a pass.
    ''' </summary>
    Public strMemberHP As String

    ' バージョンアップ確認先
    Public strUpdateURL As String

    ''' <summary>
    ''' プログラムのあるフォルダ
    ''' </summary>
    Public Function Get_AppPath2() As String
        ' The path is taken from the executing assembly's file, so it does not depend on the
        ' current directory; modORCA builds the settings file path from it.
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' 起動時の引数（一つの文字列）
    ''' </summary>
    Public Function Get_CommandLine() As String
        ' Interaction.Command returns everything after the program name as one string.
        Return Interaction.Command()
    End Function

    ''' <summary>
    ''' ORCAの日付(YYYYMMDD)を和暦(R06.12.16)に変換
    ''' </summary>
    Public Function Convert_ORCADate_Wareki2(strDate As String) As String
        ' Eras are listed newest first, so the first start date not later than the date picks the
        ' era. For example, 19890108 reaches 1989-01-08, giving H and year 1989-1989+1 = 01.
        Dim aryEraStart() As Date = {#5/1/2019#, #1/8/1989#, #12/25/1926#, #7/30/1912#, #9/8/1868#}
        Dim aryEraName() As String = {"R", "H", "S", "T", "M"}
        Dim dteDate As Date

        If strDate.Trim.Length = 0 Then
            Return ""
        End If

        ' ParseExact throws for anything other than a valid eight-digit date; blank input has
        ' already returned above.
        dteDate = Date.ParseExact(strDate.Trim, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        For i As Integer = 0 To aryEraStart.Length - 1
            If dteDate >= aryEraStart(i) Then
                Return aryEraName(i) & (dteDate.Year - aryEraStart(i).Year + 1).ToString("00") & dteDate.ToString(".MM.dd")
            End If
        Next

        ' Only dates earlier than the oldest era start reach this line and are returned unchanged.
        Return strDate
    End Function

    ''' <summary>
    ''' バージョンアップ確認：更新ページをブラウザで開く
    ''' </summary>
    Public Function Auto_Update() As Integer
        ' The result is 1 when the page could not be opened and 0 otherwise.
        Try
            System.Diagnostics.Process.Start(strUpdateURL)
        Catch ex As Exception
            MessageBox.Show("更新ページ(" & strUpdateURL & ")を開けませんでした。" & vbCrLf & ex.Message, "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 1
        End Try

        Return 0
    End Function

End Module
