''' <summary>
''' Every member is Shared, so one queue and one log file serve the whole program.
''' </summary>
Public Class Logging

    Public Enum CategoryType
        GeneralCategory
        ErrorCategory
        WarningCategory
        FSWriteCategory
        FSReadCategory
        WeatherCategory
        WeatherDebugCategory
        WeatherDebugExtraCategory
    End Enum

    Public Shared MsgQueue() As String
    ''' <summary>
    ''' Set only when a line is written to the file. Queue-only messages leave it unchanged.
    ''' </summary>
    Public Shared LastUpdateTime As Date = Nothing
    Public Shared ilogfile As String
    ''' <summary>Set by XEngine when started with /DEBUG.</summary>
    Public Shared debugflag As Boolean

    ''' <summary>Subroutine to add message to LogFile</summary>
    ''' <param name="instr">String to log</param>
    ''' <remarks></remarks>
    Public Shared Sub AddMessage(ByVal instr As String, Optional ByVal type As CategoryType = CategoryType.GeneralCategory, Optional ByVal ErrSource As String = "")

        ' Empty text is dropped before anything else. Otherwise the time is prefixed, e.g.
        ' "09:05:03: Saved", and the category decides whether the line goes to the queue, the
        ' file, both or neither.
        Dim toMsgQueue, toLogFile As Boolean
        Dim ifile As Integer

        ' Do not write Bad or zero length message
        If instr.Length < 1 Then Exit Sub

        ' Set Time
        instr = Now.ToString("HH:mm:ss") + ": " + instr

        ' Set Logging by Category
        toMsgQueue = True
        toLogFile = True
        Select Case type
            ' Extra weather debug output is discarded entirely.
            Case CategoryType.WeatherDebugExtraCategory
                toMsgQueue = False
                toLogFile = False
            Case CategoryType.ErrorCategory
                ' With no source the line ends "... (Error)". With source "Parser" it ends
                ' "...(Error) Source = Parser".
                If ErrSource = "" Or ErrSource Is Nothing Then
                    instr = instr + " (Error)"
                Else
                    instr = instr + "(Error) Source = " + ErrSource
                End If
            ' Weather debug goes to the file only and never appears in MessageQueue.
            Case CategoryType.WeatherDebugCategory
                toMsgQueue = False
                toLogFile = True
        End Select

        ' Add to MsgQueue
        If toMsgQueue = True Then
            ' Add to Msg Queue Array
            If MsgQueue Is Nothing Then
                ReDim MsgQueue(0)
            Else
                ' Grows the array by one per message, so entries keep call order.
                ReDim Preserve MsgQueue(UBound(MsgQueue) + 1)
            End If
            ' Add to end of Array
            MsgQueue(UBound(MsgQueue)) = instr
        End If

        ' Write to Log file
        If toLogFile = True Then
            ' Open File
            ifile = FreeFile()
            ' The file is opened and closed for every line, so each message is on disk once
            ' AddMessage returns. Init must already have set ilogfile.
            FileOpen(ifile, ilogfile, OpenMode.Append, OpenAccess.Write, OpenShare.Shared)
            ' Write to disk
            PrintLine(ifile, instr)
            ' Close File
            FileClose(ifile)

            ' Remember time of last update
            LastUpdateTime = Now
        End If

    End Sub

    ''' <summary>Subroutine to Init Logging</summary>
    ''' <param name="logfile">String to use as logfile name</param>
    ''' <remarks></remarks>
    Public Shared Sub Init(ByVal logfile As String)

        'File to log to
        ilogfile = logfile

        ' Delete old logfile
        If Dir(logfile) <> "" Then
            ' Each Init starts a fresh file and deletes the previous log rather than appending to
            ' it.
            Kill(logfile)
        End If

        ' Clear MsgQueue
        MsgQueue = Nothing

        ' Add as first entry to Log
        AddMessage("Logging Initialized")

    End Sub

    Public Shared Sub Close()
        AddMessage("Logging Stopped")
    End Sub
    ''' <summary>Property to get Last Log update</summary>
    ''' <remarks></remarks>
    Public Shared Property LastUpdate() As Date
        Get
            Return LastUpdateTime
        End Get
        Set(ByVal Value As Date)
            LastUpdateTime = Value
        End Set
    End Property


    ''' <summary>Read Only property to get memory-resident MsgQueue</summary>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property MessageQueue() As String
        Get
            ' Returns Nothing, not an empty string, when the queue is empty.
            Dim queueText As String = Nothing

            ' Exit if no msgs
            If MsgQueue Is Nothing Then Return queueText

            ' Add each entry to queueText
            For i As Integer = 0 To UBound(MsgQueue)
                ' Every entry, including the last, is followed by CRLF.
                queueText += MsgQueue(i)
                queueText += vbCrLf
            Next

            ' Return
            Return queueText

        End Get
    End Property

    ''' <summary>Subroutine to clear memory-resident MsgQueue</summary>
    ''' <remarks></remarks>
    Public Shared Sub ClearMessageQueue()
        MsgQueue = Nothing
    End Sub

End Class
