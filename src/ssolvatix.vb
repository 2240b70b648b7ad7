' A startup form that waits briefly behind a marquee progress bar and then runs a bootstrap
' sequence. The sequence checks the network, makes sure a fixed folder tree and some marker files
' exist under c:\cgui, and checks for an Internet Explorer executable. It then shows the collected
' log in a faterror window and closes itself. Through pc, each stage shows a two-letter status
' code in POSTCODE, logs it and appends it to bstrap.cgui in the temp folder, while inc advances
' the bar. initsolvatix runs just before initbstrap, which at the end reads the file named by
' logloc.
Imports System.IO
Imports System.IO.File
Imports System.IO.Path

Imports System.Runtime.InteropServices

Public Class ssolvatix

    ''' <summary>
    ''' The inc steps in initbstrap add up to 75: six steps of 5 and three of 15.
    ''' </summary>
    Public Sub inc(Optional ByVal amount As Integer = 1)
        Me.ProgressBar1.Increment(amount)
    End Sub

    ''' <summary>
    ''' Each code is logged twice, once with the [bstrap] [PC] prefix and once bare. A failed
    ''' temp-file write is ignored so that it does not interrupt the sequence.
    ''' </summary>
    Public Sub pc(Optional ByVal stat As String = "NR")
        'Updates loading and crash status ;)
        POSTCODE.Text = stat
        logsolvatix("[bstrap] [PC] " & stat)
        logsolvatix(stat)
        Try
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.Temp & "\bstrap.cgui", System.Environment.NewLine & "[bstrap] [PC] " & stat, True)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Tag counts ticks. Ticks that find Tag below 4 show PW and add one, and the tick that finds 4
    ''' starts the real work, so the wait lasts several timer intervals.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If Timer1.Tag = 4 Then
            ' Stopping first keeps another tick from running the init work again, and resetting
            ' Tag lets a restarted timer count from zero.
            Timer1.Stop()
            Timer1.Tag = 0
            ' Blocks style lets the inc steps show as measured progress instead of the marquee set
            ' up in Load.
            ProgressBar1.Style = ProgressBarStyle.Blocks

            POSTCODE.Text = "IM"

            initsolvatix()

            POSTCODE.Text = "IB"
            initbstrap()

        Else

            POSTCODE.Text = "PW"
            Timer1.Tag = Timer1.Tag + 1
        End If


    End Sub

    Private Sub ssolvatix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        POSTCODE.Text = "SU"
        ProgressBar1.MarqueeAnimationSpeed = 10
        ProgressBar1.Style = ProgressBarStyle.Marquee
        Timer1.Start()
    End Sub

    Private Sub initbstrap()
        logsolvatix("[bstrap] bstrap start time: " & Date.Now)
        logsolvatix("[bstrap] bstrap start time: " & Date.Now)

        logsolvatix("Applying policies now...")
        logsolvatix("[bstrap] Checking if LUI version...")
        logsolvatix("[bstrap] Checking if LUI version...")

        pc("BI")

        inc(5)
        pc("NI")
        inc(5)

        logsolvatix("[bstrap] Network Init")
        Try
            logsolvatix("Checking network connectivity...")

            ' Ping throws on some failures, such as a host that can't be resolved. That lands in
            ' the Catch and reports NF instead of ND.
            If My.Computer.Network.IsAvailable = True Then

                logsolvatix("Checking internet connectivity...")
                If My.Computer.Network.Ping("www.google.com") Then
                    logsolvatix("Connected to the internet...")

                Else
                    logsolvatix("Connected, No Internet")

                End If

            Else
                logsolvatix("Not Connected")

            End If

            pc("ND")
        Catch ex As Exception
            pc("NF")
        End Try

        logsolvatix("[bstrap] Network init complete.")
        inc(5)

        pc("FI")
        logsolvatix("Initialising file system...")
        inc(5)
        ' A False result is only logged, and the sequence carries on to the compatibility check
        ' either way.
        If Not initFS() = True Then
            logsolvatix("[BSTRAP] Failed to properly initFS. Please check the log to see where the error occurred.")
        End If
        inc(5)

        pc("FD")
        logsolvatix("Initialising file system...done!")
        pc("CC")
        inc(5)

        logsolvatix("Checking applications for compatibility problems...")

        Dim ieloc As String = "C:\Program Files\Internet Explorer"

        If My.Computer.FileSystem.FileExists(ieloc & "\" & "iexplore.exe") Then
            logsolvatix("Internet Explorer modules detected. No need to disable.")
            pc("CP")
        Else
            logsolvatix("Caught Failure! IE Modules not detected!")
            pc("CF")
        End If

        inc(15)
        pc("SU")
        inc(15)

        logsolvatix("Startup items disabled as this is solvatix, not (i)bstrap")
        pc("SC")
        inc(15)

        logsolvatix("[bstrap] bstrap end time: " & Date.Now)


        Dim fe As New faterror
        fe.Text = "solvatix (alas/ssolvatix)"
        fe.Label1.Text = "solvatix has finished."
        fe.PictureBox1.Image = My.Resources.update32
        ' The log is read here, after the end time has been written, so the window shows the whole
        ' run.
        fe.TextBox1.Text = My.Computer.FileSystem.ReadAllText(logloc)
        fe.TextBox1.ScrollBars = ScrollBars.Both

        fe.Show()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Missing folders are created one by one, and a failed create is only logged before the loop
    ''' moves on. The function returns False only when the policy file or cat.inf can't be written;
    ''' an f1ops.dll failure is logged and still ends in True.
    ''' </summary>
    Public Function initFS()

        Dim strtloc0 As String = "c:\cgui"

        Dim strtloc1 As String = "c:\cgui\programs"

        Dim strtloc2 As String = "c:\cgui\programs\"

        ' The 21 entries list each parent before its children, so the log reads top-down.
        Dim folist As String() =
               {strtloc0, "c:\cgui\aps", "c:\cgui\events", "c:\cgui\inf",
            "c:\cgui\inst", "c:\cgui\wallpapers", strtloc1, strtloc2 & "bstrap",
            strtloc2 & "f1", strtloc2 & "f1\dock",
             strtloc2 & "f1\dock\policy", strtloc2 & "OnlineUpdates", strtloc2 & "tasklistz",
             strtloc2 & "coresettings", strtloc2 & "themeEngine", strtloc2 & "MyCloudLillith",
              strtloc2 & "CLPEnterprise", strtloc2 & "AutomaticUpdates", strtloc2 & "fmgrv2",
               strtloc2 & "fmgrv2\lologsolvatix", strtloc2 & "sowarn"}


        For nol As Integer = 0 To folist.Length - 1

            logsolvatix("[BSTRAP] [initFS] Checking " & folist(nol))

            If My.Computer.FileSystem.DirectoryExists(folist(nol)) Then

                logsolvatix("[bstrap] [initFS] Checking " & folist(nol) & " completed successfully.")

            Else
                Try
                    My.Computer.FileSystem.CreateDirectory(folist(nol))
                    logsolvatix("Repairing " & folist(nol))


                Catch ex As Exception

                    logsolvatix("Failure updating " & folist(nol))

                End Try

            End If

        Next

        logsolvatix("[BSTRAP] [initFS] Checking for AUP policy....")

        ' The file is written only when absent, so an existing policy setting is kept.
        If My.Computer.FileSystem.FileExists(strtloc2 & "AutomaticUpdates\policy.cgui") Then
            logsolvatix("[BSTRAP] [initFS] In place already...")
        Else
            Try
                My.Computer.FileSystem.WriteAllText(strtloc2 & "AutomaticUpdates\policy.cgui", "DisableChecker=false", False)
                logsolvatix("[BSTRAP] [initFS] Not in place, created.")

            Catch ex As Exception
                logsolvatix("[BSTRAP] [initFS] Failed to create.")
                Return False
            End Try


        End If

        If My.Computer.FileSystem.DirectoryExists("c:\cgui\inf") Then

            ' Because the file is written only when missing, the append flag still yields exactly
            ' two lines: setup.exe and uninst.exe.
            If Not My.Computer.FileSystem.FileExists("C:\cgui\inf\cat.inf") Then

                Try

                    My.Computer.FileSystem.WriteAllText("c:\cgui\inf\cat.inf", "setup.exe" & System.Environment.NewLine & "uninst.exe", True)
                Catch ex As Exception
                    Return False

                End Try

            End If

        End If

        logsolvatix("Checking for F1OPZ to prevent init boot error if OOBS")


        ' When missing, f1ops.dll is created as a one-character text file containing 1.
        If My.Computer.FileSystem.FileExists("C:\cgui\inf\f1ops.dll") Then

            logsolvatix("[BSTRAP] [initFS] F1OPZ OOBS Passed.")

        Else

            logsolvatix("[BSTRAP] [initFS] F1OPZ OOBS Error Failed. Attempting to resolve now...")

            Try

                My.Computer.FileSystem.WriteAllText("C:\cgui\inf\f1ops.dll", "1", False)

                logsolvatix("[BSTRAP] [initFS] F1OPZ OOBS issue resolved.")

            Catch ex As Exception
                logsolvatix("[BSTRAP] [initFS] F1OPZ OOBS Error not resolved. Init Crash may appear.")
            End Try

        End If

        Return True

    End Function

End Class
