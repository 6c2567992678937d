<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shared test steps: a fresh program state in a temporary profile, and driving the message loop.</summary>
Module Ui
    Sub New()
        ' Under Mono the local application-data folder is XDG_DATA_HOME, so no test touches a real profile.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
    End Sub

    ''' <summary>The data folder emptied and the settings forgotten; WindowTests closes the main window after each test.</summary>
    Function FreshDataFolder() As String
        cSettings = New Spacejock.clsSettings(cLog)
        Dim Folder As String = cSpecialFolders.LocalAppFolderNoVersion()
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Function ShowMain(ParamArray SettingsLines() As String) As frmMain
        File.WriteAllLines(Path.Combine(FreshDataFolder(), "HamTime.ini"), SettingsLines)
        Dim Main As frmMain = Global.HamTime2.My.Forms.frmMain
        Main.Show()
        Return Main
    End Function

    ''' <summary>Runs the message loop until Done holds or the seconds run out.</summary>
    Sub Pump(ByVal Seconds As Double, Optional ByVal Done As Func(Of Boolean) = Nothing)
        Dim StopAt As Date = Now.AddSeconds(Seconds)
        Do While Now < StopAt AndAlso (Done Is Nothing OrElse Not Done())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>A click on a control that has no PerformClick, such as a label.</summary>
    Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>Once a visible form that Match accepts is open, Act runs on it from a timer, so a modal window can be driven.</summary>
    Sub WhenShown(ByVal Match As Func(Of Form, Boolean), ByVal Act As Action(Of Form))
        Dim Timer As New Timer With {.Interval = 100}
        AddHandler Timer.Tick, Sub()
                                   For Each Shown As Form In Application.OpenForms
                                       If Shown.Visible AndAlso Match(Shown) Then
                                           Timer.Stop()
                                           Act(Shown)
                                           Exit Sub
                                       End If
                                   Next
                               End Sub
        Timer.Start()
    End Sub
End Module

''' <summary>Tests that show the main window; it is closed after each.</summary>
Public MustInherit Class WindowTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.HamTime2.My.Forms.frmMain = Nothing
    End Sub
End Class
