Imports System.Data.OleDb
Imports JpClass.ConjClass
Imports JpClass.JpDateClass
Imports JpClass.AiroClass
Imports JpClass.JdicConst
''' <summary>
''' Progress window for long result lists. The caller passes the current row through getValue while
''' Process runs on a separate thread.
''' </summary>
Public Class QSearch_Thread
    Dim t As Integer
    Dim tot As Integer
    Dim frm As frm_Wait
    Public Sub New(ByVal valueNow As Integer, ByVal Total As Integer)
        frm = New frm_Wait
        t = valueNow
        tot = Total
    End Sub
    Sub getValue(ByVal valuenow As Integer)
        t = valuenow
    End Sub
    ''' <remarks>
    ''' Mono draws and measures text with Pango, which two threads must not use at once, so this
    ''' window is drawn only while this object is locked; Qsearch locks it for each row it appends.
    ''' </remarks>
    Sub Process()
        SyncLock Me
            frm.Show()
        End SyncLock
        Dim dtCount As Integer = 0
        Try
            ' With 100 rows or fewer the window is shown but its label is never updated.
            If tot > 100 Then
                While True
                    dtCount = dtCount + 1
                    SyncLock Me
                        frm.lbl_msg.Text = "Processing Data " & t & " of " & tot
                        ' Repaints only every 200 passes.
                        If dtCount Mod 200 = 0 Then
                            frm.lbl_msg.Refresh()
                        End If
                        ' The loop ends only once getValue has been given the total.
                        If t = tot Then
                            frm.lbl_msg.Refresh()
                            Exit While
                        End If
                    End SyncLock
                End While
            End If
        Catch ex As Exception
        Finally
            ' Also when Qsearch aborts the thread: Mono, unlike Windows, keeps a dead thread's window.
            SyncLock Me
                frm.Close()
            End SyncLock
        End Try
    End Sub


End Class
