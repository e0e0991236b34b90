Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs form code on a UI thread of its own, as the program does, and points the program at the
''' stand-in ORCA database of stubs/orca.sql.
''' </summary>
Friend Module TestUI

    Friend Sub Run(body As Action)
        Dim objError As Exception = Nothing
        Dim objThread As New Thread(Sub()
                                        Try
                                            body()
                                        Catch ex As Exception
                                            objError = ex
                                        End Try
                                    End Sub)
        objThread.SetApartmentState(ApartmentState.STA)
        objThread.Start()
        If Not objThread.Join(TimeSpan.FromMinutes(3)) Then
            Throw New TimeoutException("The UI thread did not finish.")
        End If
        If objError IsNot Nothing Then
            Throw New Exception(objError.Message, objError)
        End If
    End Sub

    ''' <summary>Saves the stand-in database's connection settings beside the program.</summary>
    Friend Sub Use_StandIn_Settings()
        strORCAIPAddress = "127.0.0.1"
        strORCAPort = "5432"
        strORCADBName = "orca"
        strORCAUser = "orca"
        strORCAPassword = "orca"
        Put_Sys_ORCA2()
    End Sub

    ''' <summary>Opens the connection as frmMain_Load does.</summary>
    Friend Sub Open_StandIn()
        Use_StandIn_Settings()
        NpgsqlConn = New Npgsql.NpgsqlConnection(Create_Connection_Npgsql2())
        NpgsqlCmd = New Npgsql.NpgsqlCommand
        NpgsqlConn.Open()
    End Sub

    ''' <summary>Starts frmMain as the program does (through the trial dialog), then runs body.</summary>
    Friend Sub With_Main(body As Action(Of frmMain, Dialogs), Optional answer As Action(Of Form) = Nothing, Optional blnSettings As Boolean = True)
        If blnSettings Then Use_StandIn_Settings()
        Run(Sub()
                Using objDialogs As New Dialogs, frm As New frmMain
                    objDialogs.Answer = If(answer, objDialogs.Answer)
                    frm.Show()
                    body(frm, objDialogs)
                End Using
            End Sub)
    End Sub

    ''' <summary>Clicks 検索 and lists the grid's rows as "ptnum:disease".</summary>
    Friend Function Search(frm As frmMain) As List(Of String)
        frm.cmdSearch.PerformClick()
        Return frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & ":" & CStr(r.Cells(8).Value)).ToList()
    End Function

    ''' <summary>Writes the trial's first-start date for body, then puts back what was stored.</summary>
    Friend Sub With_FirstDay(dteFirst As Date, body As Action)
        Dim strFile As String = frmKaniPass.strFirstDayFile
        Dim strOld As String = If(IO.File.Exists(strFile), IO.File.ReadAllText(strFile), Nothing)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strFile))
        IO.File.WriteAllText(strFile, dteFirst.ToString("yyyyMMdd"))
        Try
            body()
        Finally
            If strOld Is Nothing Then IO.File.Delete(strFile) Else IO.File.WriteAllText(strFile, strOld)
        End Try
    End Sub

End Module

''' <summary>
''' Answers each modal dialog that opens on this UI thread: by default 試用を続ける on the trial dialog
''' and closing any other, or as the test says. Keeps the captions it saw.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Public Answer As Action(Of Form) = AddressOf Answer_Default
    Private ReadOnly objSeen As New HashSet(Of Form)
    Private ReadOnly objTimer As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New()
        AddHandler objTimer.Tick, AddressOf Timer_Tick
        objTimer.Start()
    End Sub

    Public Shared Sub Answer_Default(f As Form)
        If TypeOf f Is frmKaniPass Then
            DirectCast(f, frmKaniPass).cmdTrial.PerformClick()
        Else
            f.Close()
        End If
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso objSeen.Add(f) Then
                Captions.Add(f.Text)
                ' Answered from the form's queue, so that a dialog the answer opens is answered too.
                f.BeginInvoke(Answer, f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        objTimer.Dispose()
    End Sub

End Class
