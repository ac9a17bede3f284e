Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Runs the program's windows on one thread of their own, as the program does, with a fresh
''' registry key, data folders and channels database for each test. Message boxes are answered and
''' their texts kept in Messages.
''' </summary>
Public Class Harness
    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly UiThread As Thread = StartUiThread()

    Public Shared ReadOnly Property Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared ReadOnly Messages As New List(Of String)

    Private Shared Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                Dim dismiss As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler dismiss.Tick, AddressOf DismissMessageBoxes
                                dismiss.Start()
                                For Each a As Action In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>Runs the action on the windows' thread and waits for it; its exception is thrown here.</summary>
    Public Shared Sub Ui(ByVal action As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Shared Sub DismissMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                SyncLock Messages
                    Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                End SyncLock
                f.DialogResult = DialogResult.OK
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Pumps the windows' messages until the condition holds or ten seconds pass.</summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(10)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return condition()
    End Function

    Public Const Key As String = "HKEY_CURRENT_USER\Software\autoEPG"

    ''' <summary>Empties the program's registry key, data folders and channels table.</summary>
    Public Shared Sub Clean()
        Registry.CurrentUser.DeleteSubKeyTree("Software\autoEPG", False)
        For Each folder As String In {"RAW", "XMLTV", "EPG", "conf"}
            Dim path As String = IO.Path.Combine(Dir, folder)
            If Directory.Exists(path) Then Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        Next
        File.WriteAllLines(IO.Path.Combine(Dir, "Channels.accdb"), {"No" & vbTab & "Channel" & vbTab & "Channel ID" & vbTab & "HDTV" & vbTab & "logo" & vbTab & "CAT"}.Concat(Enumerable.Range(0, 1000).Select(Function(i) i & vbTab & vbTab & vbTab & "False" & vbTab & vbTab)))
        SyncLock Messages
            Messages.Clear()
        End SyncLock
    End Sub

    Public Shared Sub SetValue(ByVal name As String, ByVal value As String, Optional ByVal subKey As String = "")
        Registry.SetValue(Key & If(subKey = "", "", "\" & subKey), name, value)
    End Sub

    Public Shared Function GetValue(ByVal name As String, Optional ByVal subKey As String = "") As Object
        Return Registry.GetValue(Key & If(subKey = "", "", "\" & subKey), name, Nothing)
    End Function

    ''' <summary>Starts the main window as the program does (its default instance), on the windows' thread.</summary>
    Public Shared Function Start() As autoEPG.frmMain
        Dim form As autoEPG.frmMain = Nothing
        Ui(Sub()
               If autoEPG.My.MyProject.Forms.m_frmMain IsNot Nothing Then autoEPG.My.MyProject.Forms.frmMain.Dispose()
               autoEPG.My.MyProject.Forms.frmMain = Nothing
               form = autoEPG.My.MyProject.Forms.frmMain
               form.Show()
               WaitFor(Function() Not form.Get(Of Windows.Forms.Timer)("Timer1").Enabled)
           End Sub)
        Return form
    End Function

    ''' <summary>
    ''' Starts the main window and sets it as a registered copy would be: tests begin behind the
    ''' registration check, which no test passes.
    ''' </summary>
    Public Shared Function StartBehindRegistration() As autoEPG.frmMain
        Dim form As autoEPG.frmMain = Start()
        Ui(Sub()
               form.SetField("m_Registered", True)
               form.Call("Timer1_Tick", form, EventArgs.Empty)
           End Sub)
        Return form
    End Function

    ''' <summary>Fills and selects the translation language and the days to grab, as a registered start does; Save stores both.</summary>
    Public Shared Sub ChooseLanguageAndDays(ByVal form As autoEPG.frmMain, ByVal days As String)
        form.Get(Of DevComponents.DotNetBar.ComboBoxItem)("lannG").Items.Add("German")
        form.Get(Of DevComponents.DotNetBar.ComboBoxItem)("lannG").SelectedIndex = 0
        form.Get(Of DevComponents.DotNetBar.ComboBoxItem)("dennovi").Items.Add(days)
        form.Get(Of DevComponents.DotNetBar.ComboBoxItem)("dennovi").SelectedIndex = 0
    End Sub

    ''' <summary>The stand-in program and its record of calls.</summary>
    Public Shared ReadOnly Property HostStub As String = IO.Path.GetFullPath(IO.Path.Combine(Dir, "..", "..", "..", "..", "stubs", "Programs", "bin", "Debug", "net48", "hoststub.exe"))

    Public Shared Function StubCalls() As String()
        Dim folder As String = IO.Path.Combine(IO.Path.GetDirectoryName(HostStub), "calls")
        Return If(Directory.Exists(folder), Directory.GetFiles(folder).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray(), New String() {})
    End Function

    ''' <summary>Points the program's App Paths and Run entries at the stand-in, as the README's start does.</summary>
    Public Shared Sub RegisterStub()
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & HostStub & """ --register") With {.UseShellExecute = False})
        p.WaitForExit()
        If Directory.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(HostStub), "calls")) Then Directory.Delete(IO.Path.Combine(IO.Path.GetDirectoryName(HostStub), "calls"), True)
    End Sub

    ''' <summary>A small XMLTV file with two channels over two days.</summary>
    Public Shared Sub WriteGuide(ByVal path As String, ByVal channelPrefix As String)
        Dim today As String = Date.Today.ToString("yyyyMMdd"), tomorrow As String = Date.Today.AddDays(1).ToString("yyyyMMdd")
        File.WriteAllText(path,
            "<?xml version=""1.0"" encoding=""utf-8""?><!DOCTYPE tv SYSTEM ""xmltv.dtd""><tv>" &
            "<channel id=""" & channelPrefix & "1""><display-name>" & channelPrefix & " One</display-name><icon src=""http://localhost/" & channelPrefix & "1.png"" /></channel>" &
            "<channel id=""" & channelPrefix & "2""><display-name>" & channelPrefix & " Two</display-name></channel>" &
            "<programme start=""" & today & "080000 +0100"" stop=""" & today & "090000 +0100"" channel=""" & channelPrefix & "1""><title lang=""en"">Morning news</title><desc>The news</desc></programme>" &
            "<programme start=""" & today & "200000 +0100"" stop=""" & today & "213000 +0100"" channel=""" & channelPrefix & "1""><title lang=""en"">Evening sport</title><desc>Sport</desc></programme>" &
            "<programme start=""" & tomorrow & "080000 +0100"" stop=""" & tomorrow & "090000 +0100"" channel=""" & channelPrefix & "1""><title lang=""en"">Morning news</title><desc>The news</desc></programme>" &
            "<programme start=""" & today & "100000 +0100"" stop=""" & today & "110000 +0100"" channel=""" & channelPrefix & "2""><title lang=""en"">Family movie</title><desc>A film</desc></programme>" &
            "</tv>")
    End Sub
End Class

''' <summary>Reaches the program's own private members, as its own handlers do.</summary>
Public Module Members
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <System.Runtime.CompilerServices.Extension>
    Public Function [Get](Of T)(ByVal target As Object, ByVal name As String) As T
        Dim field As FieldInfo = target.GetType.GetField(name, Flags)
        If field Is Nothing Then field = target.GetType.GetField("_" & name, Flags)
        Return CType(field.GetValue(target), T)
    End Function

    <System.Runtime.CompilerServices.Extension>
    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType.GetField(name, Flags).SetValue(target, value)
    End Sub

    <System.Runtime.CompilerServices.Extension>
    Public Function [Call](ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Try
            Return target.GetType.GetMethod(name, Flags).Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function
End Module
