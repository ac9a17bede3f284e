Imports System.Windows

Namespace autoMXF_WPF
Partial Public Class App
    Inherits Application

    ''' <summary>
    ''' Shared, so any window can read it without an App instance.
    ''' </summary>
    Public Shared CommandLineArgs As New Hashtable

    Private Sub app_Startup(ByVal sender As Object, ByVal e As System.Windows.StartupEventArgs)


    End Sub

End Class
End Namespace
