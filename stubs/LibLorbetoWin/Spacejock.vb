' Stand-in for the maker's library (namespace Spacejock), which no registry serves: only the
' classes and members that HamTime2 calls, each doing the real work.

Namespace Spacejock
    Public Class clsText
    End Class

    Public Class clsCollections
    End Class

    Public Class clsDateFunctions
    End Class

    Public Class clsGetDate
        Public Sub New(ByVal Log As clsLog)
        End Sub
    End Class

    Public Class clsLog
        Private LogFilename As String
        Private Actions As New List(Of String)

        Public ReadOnly Property CurrentLogFilename() As String
            Get
                Return LogFilename
            End Get
        End Property

        Public Sub OverrideLogFilename(ByVal Filename As String)
            LogFilename = Filename
        End Sub

        Private Function Stamp(ByVal Message As String) As String
            Return Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & Message & vbCrLf
        End Function

        Public Sub LogEvent(ByVal Message As String)
            File.AppendAllText(LogFilename, Stamp(Message))
        End Sub

        Public Sub AddAction(ByVal Message As String, Optional ByVal Method As System.Reflection.MethodBase = Nothing)
            If Method IsNot Nothing Then Message = Method.Name & ": " & Message
            Actions.Add(Stamp(Message))
        End Sub

        Public Sub WriteActionsToLog()
            File.AppendAllText(LogFilename, String.Concat(Actions))
            Actions.Clear()
        End Sub
    End Class

    Public Class clsSpecialFolders
        Public Sub New(ByVal Log As clsLog)
        End Sub

        ''' <summary>The local application-data folder of the entry program, without a version part.</summary>
        Public Function LocalAppFolderNoVersion() As String
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), _
                                Windows.Forms.Application.CompanyName, Windows.Forms.Application.ProductName)
        End Function
    End Class

    Public Class clsSounds
        Public Sub PlayWav(ByVal Filename As String)
            Dim Player As New System.Media.SoundPlayer(Filename)
            Player.Play()
        End Sub
    End Class

    ''' <summary>Settings kept as plain Key=Value lines.</summary>
    Public Class clsSettings
        Private Values As New Dictionary(Of String, String)

        Public Sub New(ByVal Log As clsLog)
        End Sub

        Public Function sGet(ByVal Key As String, ByVal DefaultValue As Object) As Object
            If Values.ContainsKey(Key) Then Return Values(Key)
            Return DefaultValue
        End Function

        Public Sub sSet(ByVal Key As String, ByVal Value As Object)
            Values(Key) = CStr(Value)
        End Sub

        Public Sub LoadSettings(ByVal Filename As String)
            Dim Lines() As String = File.ReadAllLines(Filename)
            Values.Clear()
            For Each Line As String In Lines
                Dim Pos As Integer = Line.IndexOf("="c)
                If Pos > 0 Then Values(Line.Substring(0, Pos)) = Line.Substring(Pos + 1)
            Next
        End Sub

        Public Sub SaveSettings(ByVal Filename As String)
            Dim Lines As New List(Of String)
            For Each Pair As KeyValuePair(Of String, String) In Values
                Lines.Add(Pair.Key & "=" & Pair.Value)
            Next
            File.WriteAllLines(Filename, Lines)
        End Sub
    End Class

    Public Class clsFile
        Private Log As clsLog

        Public Sub New(ByVal Log As clsLog)
            Me.Log = Log
        End Sub

        Public Sub MkMissingDir(ByVal Folder As String)
            Directory.CreateDirectory(Folder)
        End Sub

        ''' <summary>
        ''' Opens or runs the file through the desktop's opener (xdg-open, since Mono's shell execute
        ''' does not hand a file to it); a failure is logged.
        ''' </summary>
        Public Sub RunFile(ByVal Filename As String, Optional ByVal WorkingFolder As String = "")
            Try
                Dim Info As New ProcessStartInfo("xdg-open", """" & Filename & """")
                Info.UseShellExecute = False
                Info.WorkingDirectory = WorkingFolder
                Process.Start(Info)
            Catch ex As Exception
                Log.AddAction("Unable to run " & Filename & ": " & ex.Message)
            End Try
        End Sub
    End Class
End Namespace
