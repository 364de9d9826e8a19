Public Class clsVideoConverter 'Create a class for the Video Converter 
    Public Event Progress(ByVal Message As String) ' Event Handler - when the message RaiseEvent is sent, this event will be thrown back. 
    Private _exeFileName As String = String.Empty ' Backing variables for properties 
    Private _inFileName As String = String.Empty
    Private _outFileName As String = String.Empty
    Private _Arguments As String = String.Empty
    Private _myProcess As New Process                                       ' a class to as process where the converter program will run (e.g. ffmpeg.exe)
    Private _startInfo As New ProcessStartInfo                              ' Process start info for the process. The process will be started with these paramaters

    Public Sub New()                                                        ' Constructor 
        'The constructor is called by calling routine 
    End Sub

    Public Sub New(ByVal exeFileName As String, ByVal inFileName As String, ByVal outFileName As String)                            'Overload the constructor 
        'This constructor allows calling routine to supply values 
        Me.exeFileName = exeFileName
        Me.inFileName = inFileName
        Me.outFileName = outFileName
    End Sub

    Public Property exeFileName() As String 'exeFilename (e.g. ffmpeg.exe) 
        Get
            Return _exeFileName
        End Get
        Set(ByVal value As String)
            _exeFileName = value
        End Set
    End Property

    Public Property inFileName() As String 'infileName . This is the file to be converted 
        Get
            Return _inFileName
        End Get
        Set(ByVal value As String)
            _inFileName = value
        End Set
    End Property

    Public Property outFileName() As String 'outFile. The name of new converted file 
        Get
            Return _outFileName
        End Get
        Set(ByVal value As String)
            _outFileName = value
        End Set
    End Property

    Public Property Arguments() As String 'Arguments - Parameters to be passed the converter 
        Get
            Return _Arguments
        End Get
        Set(ByVal value As String)
            _Arguments = value
        End Set
    End Property

    ''' <summary>
    ''' Blocks the calling thread until the tool has exited; Progress handlers run on this same thread,
    ''' before StartConversion returns.
    ''' </summary>
    Public Function StartConversion() As Boolean ' Start the conversion 
        'Process flow. Create the process start info, Create the process, assign start into to the process 
        'Start the process then attach a reader to the standard error stream of the process 
        'Once a line of text is available, Raise the Progress event so the 
        'Main form can update the progress to the user 
        'Once the process has completed and all output has been read from the stream  
        'Release the stream reader, cleanup and quit 
        Dim tmpLine As String = String.Empty
        Dim errorReader As System.IO.StreamReader
        Try 'standard error stream of the process 
            ' Settings are copied when the process starts, so property changes after this call do
            ' not affect a running conversion.
            _startInfo.FileName = _exeFileName 'exeFilename (e.g. ffmpeg.exe)
            ' Only this string reaches the tool; inFileName and outFileName are not added to it.
            _startInfo.Arguments = _Arguments 'Arguments - Parameters to be passed the converter (e.g -i in.wmv -y out.mp4)
            ' Must stay False, since .NET allows stream redirection and CreateNoWindow only
            ' without the shell.
            _startInfo.UseShellExecute = False 'Do not use the operating system shell to start the process
            _startInfo.WindowStyle = ProcessWindowStyle.Hidden 'Don't show a window
            _startInfo.RedirectStandardError = True ' Have process standard errors redirected to a stream
            _startInfo.RedirectStandardOutput = True 'Have process standard output redirected to a stream
            _startInfo.CreateNoWindow = True 'Don't create a window

            _myProcess.StartInfo = _startInfo 'Set the start info for the process
            _myProcess.Start() 'Start the process

            errorReader = _myProcess.StandardError 'Attach a stream reader to the error stream
            _myProcess.BeginOutputReadLine() 'Read and drop the standard output, so that a full pipe never blocks the process
            Do ' Now start reading the stream
                ' ReadLine waits until the tool writes a full line, and returns Nothing once the
                ' stream ends.
                tmpLine = errorReader.ReadLine 'Read a line of text
                ' The message can be Nothing or empty, so handlers must accept both.
                RaiseEvent Progress(tmpLine) 'Let the calling routine know you have read a line of text (and can report progress)
            Loop Until tmpLine Is Nothing 'Stop when no text is left: the stream ends when the process closes it
            _myProcess.WaitForExit() 'Wait until the process has exited, then release the stream reader and the process
            errorReader.Close()
            _myProcess.CancelOutputRead() 'So that a next conversion can read the output again
            StartConversion = (_myProcess.ExitCode = 0) 'Any other exit code tells of a failed or stopped conversion
            _myProcess.Close()
            If Not StartConversion Then Return False

            RaiseEvent Progress("Completed!") 'Let the calling routine know the process is complete
            Return True 'Return from the function with success

        Catch ex As Exception 'display errors to the user
            ' Errors are shown to the user and reported as False, not rethrown to the caller.
            MsgBox(ex.ToString, , "StartConversion")
            Return False
        Finally
            errorReader = Nothing
        End Try

    End Function

    Public Sub StopConversion() 'Stop a conversion

        Try
            ' Kill throws if the process never started or has already exited; that is ignored.
            _myProcess.Kill()
        Catch ex As System.Exception
            'Ignore any errors
        End Try

    End Sub

    Public Sub CleanUp() 'Clean up any references

        Try
            ' After this, StartConversion fails with an error message and StopConversion does
            ' nothing.
            _myProcess = Nothing
            _startInfo = Nothing
        Catch ex As System.Exception
            'Just clean up after yourself to reclaim memory
        End Try

    End Sub
End Class
