Namespace autoMXF_WPF
    ''' <summary>
    ''' Shows and saves the settings and starts the run. A start argument inputXMLTVfile, ChannelsXML,
    ''' ProviderString or outputMXFfile (for example inputXMLTVfile=guide.xml) overrides that setting;
    ''' "run" runs at once and closes.
    ''' </summary>
    Partial Public Class autoMXF_MainGUI
        Inherits System.Windows.Window

        Private Sub Window_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
            ' The controls are filled from the stored settings. Only the two paths, the channels
            ' file and the provider can be replaced by start arguments.
            Dim s As Settings = My.Settings
            usePreProcessor.IsChecked = s.usePreProcessor
            preProcessorCommand.Text = s.preProcessorCommand
            inputXMLTVfile.Text = Arg("inputXMLTVfile", s.inputXMLTVfile)
            ChannelsXML.Text = Arg("ChannelsXML", s.ChannelsXML)
            ProviderString.Text = Arg("ProviderString", s.ProviderString)
            outputMXFfile.Text = Arg("outputMXFfile", s.outputMXFfile)
            usePostProcessor.IsChecked = s.usePostProcessor
            postProcessorCommand.Text = s.postProcessorCommand
            ' Run catches its own exceptions, so with the run argument the window closes even
            ' after a failure, and the log text is never seen.
            If App.CommandLineArgs.ContainsKey("run") Then
                Run()
                Close()
            End If
        End Sub

        Private Shared Function Arg(ByVal name As String, ByVal setting As String) As String
            Return If(App.CommandLineArgs.ContainsKey(name), CStr(App.CommandLineArgs(name)), setting)
        End Function

        Private Sub saveButton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles saveButton.Click
            Dim s As Settings = My.Settings
            ' GetValueOrDefault turns an indeterminate checkbox (Nothing) into False.
            s.usePreProcessor = usePreProcessor.IsChecked.GetValueOrDefault()
            s.preProcessorCommand = preProcessorCommand.Text
            s.inputXMLTVfile = inputXMLTVfile.Text
            s.ChannelsXML = ChannelsXML.Text
            s.ProviderString = ProviderString.Text
            s.outputMXFfile = outputMXFfile.Text
            s.usePostProcessor = usePostProcessor.IsChecked.GetValueOrDefault()
            ' The settings are only written here. Run reads the controls directly, so edits and
            ' start-argument overrides apply without being saved.
            s.postProcessorCommand = postProcessorCommand.Text
            s.Save()
        End Sub

        Private Sub runButton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles runButton.Click
            Run()
        End Sub

        Private Sub Run()
            ' A new MxfRun is built from the current control values on every run.
            Dim conversion As New MxfRun With {
                .UsePreProcessor = usePreProcessor.IsChecked.GetValueOrDefault(),
                .PreProcessorCommand = preProcessorCommand.Text,
                .InputXMLTVfile = inputXMLTVfile.Text,
                .ChannelsXML = ChannelsXML.Text,
                .ProviderString = ProviderString.Text,
                .OutputMXFfile = outputMXFfile.Text,
                .UsePostProcessor = usePostProcessor.IsChecked.GetValueOrDefault(),
                .PostProcessorCommand = postProcessorCommand.Text}
            Try
                log.Text = conversion.Run()
            Catch ex As Exception
                ' Any exception, such as a CommandLineException from a processor or an XML or file
                ' error, replaces the log with its message. Output printed by earlier steps is
                ' lost.
                log.Text = ex.Message
            End Try
        End Sub
    End Class
End Namespace
