''' <summary>
''' creates the btc log file if it does not exist and appends error entries to it
''' </summary>
''' <remarks></remarks>
Public Class LogWriter

    ''' <summary>
    ''' Creates the logs folder and an empty btc.log if they are absent; OpenOrCreate leaves an
    ''' existing log's contents untouched because nothing is written.
    ''' </summary>
    Public Sub New()

        If IO.Directory.Exists(Application.StartupPath & "\v6\logs\") = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\v6\logs\")
        End If

        Dim fs As New IO.FileStream(Application.StartupPath & "\v6\logs\btc.log", IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite)
        Dim r As New IO.StreamWriter(fs)
        r.Close()
        fs.Close()

    End Sub
    ''' <summary>
    ''' Each call appends one five-line entry ending with a blank line, reopening the file so no
    ''' handle is held between calls.
    ''' </summary>
    Public Sub WriteLogEntry(ByVal errorText As String, ByVal details As String, ByVal user As String)
        Dim fs As New IO.FileStream(Application.StartupPath & "\v6\logs\btc.log", IO.FileMode.Append, IO.FileAccess.Write)
        Dim r As New IO.StreamWriter(fs)
        r.Write("User - " & user & vbCrLf)
        r.Write("Error code - " & errorText & vbCrLf)
        r.Write("Message - " & details & vbCrLf)
        r.Write("Date - " & DateTime.Now.ToString() & vbCrLf)
        r.Write(vbCrLf)
        r.Close()
        fs.Close()
    End Sub


End Class
