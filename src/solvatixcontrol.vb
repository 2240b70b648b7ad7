''' <summary>
''' Supplies the routines behind the forms: file writing, existence checks, directory creation, a
''' log file and a fatal-error path. initsolvatix makes sure basedir exists, starts a fresh log with
''' genlog, then appends lines through logsolvatix and writefile. writefile leaves its failure
''' message in excep_writefile, and callers pass that message to showFatalMSG. showFatalMSG ends the
''' process through commence, so no caller resumes after a fatal error.
''' </summary>
Module solvatixcontrol
    'Startup Variables
    Dim engineversion As String = "v1.0.0"
    Dim basedir As String = "C:\cgui\"


    ''' <summary>
    ''' Built by plain concatenation, so basedir must end in a backslash: "C:\cgui\" gives
    ''' "C:\cgui\solvatix.log".
    ''' </summary>
    Public logloc As String = basedir & "solvatix.log"

    'Fatal error variables
    Dim f1 As String = "****************************************************************"
    Dim f2 As String = "* CLOUD LILLITH PLATFORM (C) 2018-2020 SOLVATIX                 *"
    Dim f3 As String = "* ABSOLUTELY NO UNAUTHORISED REDISTRIBUTION AND/OR MODIFICATION*"
    Dim f4 As String = "* PERMITTED.                                                   *"
    Dim f5 As String = "****************************************************************"

    'Exceptions
    Dim excep_writefile As String = "No error caught"


    ''' <summary>
    ''' Set by the first cs call, so the deprecation warning reaches the log only once.
    ''' </summary>
    Dim hasCSack As Boolean = False
    ''' <summary>
    ''' The newline goes before the text, so each appended entry starts its own line. On failure
    ''' this returns False and stores the exception message in excep_writefile.
    ''' </summary>
    Function writefile(ByVal filePathwithName As String, ByVal txt2write As String, ByVal appendtoexist As Boolean, ByVal forceNewLine As Boolean)
        If forceNewLine = True Then
            Try
                My.Computer.FileSystem.WriteAllText(filePathwithName, Environment.NewLine & txt2write, appendtoexist)
                Return True
            Catch ex As Exception
                excep_writefile = ex.Message
                Return False
            End Try
        Else
            Try
                My.Computer.FileSystem.WriteAllText(filePathwithName, txt2write, appendtoexist)
                Return True
            Catch ex As Exception
                excep_writefile = ex.Message
                Return False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Returns False both when the file is absent and when the check throws.
    ''' </summary>
    Function doesFileExist(ByVal path As String)
        Try
            If My.Computer.FileSystem.FileExists(path) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function doesDirExist(ByVal path As String)
        Try
            If My.Computer.FileSystem.DirectoryExists(path) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' On failure showFatalMSG ends the process, so the Return False below is not reached.
    ''' </summary>
    Function mkdir(ByVal path As String)
        Try
            My.Computer.FileSystem.CreateDirectory(path)
            Return True
        Catch ex As Exception
            showFatalMSG("mkdir", ex.Message, "mkdir failed to create the following directory. Please check file permissions and try again.")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, and ControlBox is off, so it has no title-bar
    ''' close button. After that, commence("exitproc") runs End and the process stops here.
    ''' </summary>
    Function showFatalMSG(ByVal modulename As String, ByVal exceperror As String, ByVal explanation As String)
        Dim ErrForm As New faterror()
        ErrForm.modulename = modulename
        ErrForm.exceperror = exceperror
        ErrForm.explanation = explanation
        ErrForm.TopMost = False
        ErrForm.ControlBox = False
        ErrForm.ShowDialog()
        commence("exitproc")
        Return True
    End Function
    Function logsolvatix(ByVal text2log)
        ' For example, "Ready" is appended to logloc as a new line reading "[solvatix] Ready".
        If writefile(logloc, "[solvatix] " & text2log, True, True) = True Then
            Return True
        Else
            showFatalMSG("logsolvatix", excep_writefile, "logsolvatix failed to update the log file. This is usually caused by an unsupported environment")
            Return False
        End If
    End Function
    Function cs(ByVal log As String)
        ' The text always replaces the contents of TextBox1, and only the first call also writes
        ' it to the log.
        ssolvatix.TextBox1.Text = log
        If hasCSack = False Then
            logsolvatix("[cs] Warning, CS has been deprecated. Use logsolvatix instead. Passing context through now..." & Environment.NewLine & log)
            hasCSack = True
        End If
    End Function
    Function commence(ByVal action As String)
        ' Any action not listed does nothing and still returns True. "exitproc" uses End, which
        ' stops at once without form closing events, while "exit" goes through Application.Exit.
        Select Case action
            Case "start"
                ssolvatix.Show()
                Form1.Close()
            Case "exitproc"
                End
            Case "exit"
                Application.Exit()
            Case "restart"
                Application.Restart()
        End Select
        Return True
    End Function

    Function genlog()
        Try
            ' appendtoexist is False, so this truncates any earlier log, and the file opens with
            ' an empty line. It must run before logsolvatix, or the lines that call writes would
            ' be wiped.
            Return writefile(logloc, "Log generated @ " & TimeOfDay.ToString, False, True)
        Catch ex As Exception
            excep_writefile = ex.Message
            Return False
        End Try
    End Function

    Function initsolvatix()
        ' Checked before mkdir, so installfound records whether the folder already existed, and
        ' that decides the identification message logged below.
        Dim installfound As Boolean = doesDirExist(basedir)
        If installfound <> True Then
            mkdir(basedir)
        End If

        If genlog() <> True Then
            showFatalMSG("initsolvatix", excep_writefile, "genlog failed to generate a log file. Please check file and/or relevant folder permissions and try again.")
        End If
        logsolvatix("solvatix is initialising now. The local time is " & TimeOfDay)
        logsolvatix("Identifying CoreGUI installation....")
        If installfound Then
            logsolvatix("Identified successfully")
        Else
            logsolvatix("Not identified, this might be a deployment run")
        End If
        Return True
    End Function
End Module
