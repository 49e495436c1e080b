Imports System.ComponentModel

''' <summary>
''' Runs Inicio with Param on a pool thread, then passes its return value to Retorna once the worker
''' completes.
''' </summary>
Public Class TratamientoBack
    Private WithEvents BackgroundWorker1 As New BackgroundWorker
    Private Result As Object
    Public Delegate Function InicioTratamiento(ByVal Param As Object) As Object
    Private Inicio As InicioTratamiento
    Public Delegate Sub RetornaTratamiento(ByVal Resultado As Object)
    Private Retorna As RetornaTratamiento
    Public Delegate Sub Comunica(ByVal Objeto As Object)
    Private comunicacion As Comunica

    Private Param As Object

    Public Sub New(ByVal i As InicioTratamiento, ByVal r As RetornaTratamiento, ByVal p As Object)
        BackgroundWorker1.WorkerReportsProgress = True
        Inicio = i
        Retorna = r
        Param = p
    End Sub

    Public Sub Start()
        ' RunWorkerAsync throws InvalidOperationException if a previous Start is still running.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' If Inicio throws, RunWorkerCompleted receives the error in e.Error.
        Result = Inicio.Invoke(Param)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' If Inicio failed, the user is told and Retorna receives Nothing.
        If e.Error IsNot Nothing Then MsgBox("Ha ocurrido un error imprevisto", MsgBoxStyle.Exclamation, "Error imprevisto") : Result = Nothing
        Retorna.Invoke(Result)
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        comunicacion.Invoke(e.UserState)
    End Sub

    ''' <summary>
    ''' Each Report hands its value on with its own ProgressChanged, so a later Report loses none.
    ''' </summary>
    Public Sub Report(ByVal funcion As Comunica, ByVal O As Object)
        comunicacion = funcion
        BackgroundWorker1.ReportProgress(0, O)
    End Sub
End Class
