Imports System.Windows

Namespace autoMXF_WPF
Partial Public Class App
    Inherits Application

    ''' <summary>
    ''' Shared, so any window can read it without an App instance.
    ''' </summary>
    Public Shared CommandLineArgs As New Hashtable

    ''' <summary>Each argument "name=value" is kept under its name; a bare "name" as True.</summary>
    Private Sub app_Startup(ByVal sender As Object, ByVal e As System.Windows.StartupEventArgs)
        For Each argument As String In e.Args
            Dim parts As String() = argument.TrimStart("-"c, "/"c).Split(New Char() {"="c}, 2)
            CommandLineArgs(parts(0)) = If(parts.Length = 2, CObj(parts(1)), True)
        Next
    End Sub

End Class
End Namespace
