' Manages ten logon-screen background image slots and rotates among them at each sign-in. A normal
' start shows the form, where each slot's path is picked, checked for size and stored with
' SaveSetting. The save-and-exit button copies the chosen starting image into the system oobe
' backgrounds folder, copies the executable to a folder at the root of the system drive, and
' registers a logon task that runs that copy. When started from that folder, frmMain_Load loads
' the stored paths and hands off to BootUp, which picks a random slot other than the stored
' Initial value, copies its image and ends the process. The ten txtImage boxes are the shared
' state: LoadImages fills them, BootUp and btnSaveExit_Click read them, and SaveImages writes them
' back.
Imports System.IO

Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The string converts to the Integer 1, and RegistryKey.SetValue stores an Integer as a
        ' DWORD value.
        Dim regenable As Integer = "1"
        ' Drive letter of the system directory plus a colon. For example, C:\Windows\system32
        ' gives "C:". Every install path below is built from it.
        Dim systemDrive = System.Environment.SystemDirectory.Chars(0) + ":"
        ' Runs before either branch, so the backgrounds folder exists both for copies made in
        ' setup and for BootUp's copy at logon.
        FolderCheck()

        ' Both sides are lowercased, so the "LogonScreenRotator" spelling used by the scheduled
        ' task still matches. A start from this folder is a logon run: BootUp never returns
        ' because it ends the process, so the form is never shown.
        If Application.StartupPath.ToLower = systemDrive.ToLower + "\logonscreenrotator".ToLower Then
            LoadImages()
            BootUp()
            Exit Sub
        End If

        ' Setup run. Windows file APIs accept the forward slashes used in these paths.
        If Directory.Exists(systemDrive + "/logonscreenrotator") Then

            ' FirstRun.bsc is an empty marker file. Its presence means the registry value was
            ' already written, so only the stored image paths are loaded.
            If File.Exists(systemDrive + "/logonscreenrotator/FirstRun.bsc") Then
                LoadImages()
            Else

                Try
                    ' File.Create returns an open stream, and Close releases it, so the marker is
                    ' not left locked.
                    File.Create(systemDrive + "/logonscreenrotator/FirstRun.bsc").Close()
                    Dim Reg As Microsoft.Win32.RegistryKey
                    ' Writable access under LocalMachine requires elevated rights. If the key does
                    ' not exist, OpenSubKey returns Nothing and SetValue throws, which lands in
                    ' the Catch.
                    Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Authentication\LogonUI\Background\", True)
                    Reg.SetValue("OEMBackground", regenable)
                    Reg.Close()

                Catch ex As Exception
                    MessageBox.Show("Unable to create run files and/or access the registry", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End Try
                LoadImages()

            End If

        Else

            Try
                ' With no folder yet, the folder, the marker and the registry value are all set up
                ' in one Try, so any failure stops the program before LoadImages.
                Directory.CreateDirectory(systemDrive + "/logonscreenrotator/")
                File.Create(systemDrive + "/logonscreenrotator/FirstRun.bsc").Close()
                Dim Reg As Microsoft.Win32.RegistryKey
                Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Authentication\LogonUI\Background\", True)
                Reg.SetValue("OEMBackground", regenable)
                Reg.Close()
            Catch ex As Exception
                MessageBox.Show("Unable to create run files and/or access the registry", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
            LoadImages()


        End If

    End Sub

    ''' <summary>
    ''' Returns an integer from low to high inclusive.
    ''' </summary>
    Public Function RandomNumber(ByVal low As Integer, ByVal high As Integer) As Integer
        ' Static keeps one Random for the life of the process. Repeated draws inside BootUp's
        ' retry loop therefore continue one sequence instead of reseeding.
        Static rndGenerator As New Random
        ' Random.Next excludes its upper bound, hence high + 1. RandomNumber(1, 10) yields 1
        ' through 10.
        Return rndGenerator.Next(low, high + 1)
    End Function

    ''' <summary>
    ''' Logon-time rotation. It chooses a slot different from the last one used, records it as
    ''' Initial, and copies that slot's image over the logon background. If the chosen slot is empty
    ''' or its file is gone, the slot is cleared and persisted, and the draw repeats. The process
    ''' always ends here, through one of the End statements.
    ''' </summary>
    Private Sub BootUp()
' Each jump back re-reads Initial. After a bad slot is recorded, it therefore becomes PrevNumber
' and cannot be drawn again immediately.
Start:
        ' Zero opacity and no taskbar entry keep the form invisible during the logon run.
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Dim SelectNumber As Integer
        Dim PrevNumber As Integer

        Try
            ' GetSetting reads the per-user Visual Basic settings area. "1" is returned when
            ' Initial was never saved, and the result converts to Integer.
            PrevNumber = GetSetting("logonscreenrotator", "Images", "Initial", "1")
        Catch ex As Exception
            MessageBox.Show("Error in accessing the registry", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

        ' For example, with PrevNumber 4, a draw of 4 goes to the Else branch and jumps back to
        ' Start, while a draw of 7 proceeds to use slot 7.
        SelectNumber = RandomNumber(1, 10)
        If SelectNumber <> PrevNumber Then

            Try
                ' The number is saved before its slot is checked, so the next logon avoids it even
                ' if the copy below fails.
                SaveSetting("logonscreenrotator", "Images", "Initial", SelectNumber)
            Catch ex As Exception
                MessageBox.Show("Error in accessing the registry", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try

            ' With every slot empty there is nothing to copy. Ending here keeps the retry jumps
            ' from cycling forever.
            If txtImage1.Text = "" And _
            txtImage2.Text = "" And _
            txtImage3.Text = "" And _
            txtImage4.Text = "" And _
            txtImage5.Text = "" And _
            txtImage6.Text = "" And _
            txtImage7.Text = "" And _
            txtImage8.Text = "" And _
            txtImage9.Text = "" And _
            txtImage10.Text = "" Then
                End

            ElseIf SelectNumber = "1" Then

                ' Example: if slot 3 names a deleted file, txtImage3 is cleared and Image3 is
                ' saved as empty. The draw then repeats with PrevNumber 3, and future runs skip
                ' the dead path.
                If txtImage1.Text = "" Or Not File.Exists(txtImage1.Text) Then
                    txtImage1.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    ' CopyImage only reports a failed copy, so control still falls through to the
                    ' End below the chain.
                    CopyImage(txtImage1)
                End If

            ElseIf SelectNumber = "2" Then

                If txtImage2.Text = "" Or Not File.Exists(txtImage2.Text) Then
                    txtImage2.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage2)
                End If

            ElseIf SelectNumber = "3" Then

                If txtImage3.Text = "" Or Not File.Exists(txtImage3.Text) Then
                    txtImage3.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage3)
                End If

            ElseIf SelectNumber = "4" Then

                If txtImage4.Text = "" Or Not File.Exists(txtImage4.Text) Then
                    txtImage4.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage4)
                End If

            ElseIf SelectNumber = "5" Then

                If txtImage5.Text = "" Or Not File.Exists(txtImage5.Text) Then
                    txtImage5.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage5)
                End If

            ElseIf SelectNumber = "6" Then

                If txtImage6.Text = "" Or Not File.Exists(txtImage6.Text) Then
                    txtImage6.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage6)
                End If

            ElseIf SelectNumber = "7" Then

                If txtImage7.Text = "" Or Not File.Exists(txtImage7.Text) Then
                    txtImage7.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage7)
                End If

            ElseIf SelectNumber = "8" Then

                If txtImage8.Text = "" Or Not File.Exists(txtImage8.Text) Then
                    txtImage8.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage8)
                End If

            ElseIf SelectNumber = "9" Then

                If txtImage9.Text = "" Or Not File.Exists(txtImage9.Text) Then
                    txtImage9.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage9)
                End If

            ElseIf SelectNumber = "10" Then

                If txtImage10.Text = "" Or Not File.Exists(txtImage10.Text) Then
                    txtImage10.Text = ""
                    SaveImages()
                    GoTo Start
                Else
                    CopyImage(txtImage10)
                End If


            End If

        Else
            ' Same slot as last time, so draw again.
            GoTo Start
        End If

        End

    End Sub

    ''' <summary>
    ''' Returns a Boolean through the untyped Object result, True when the file may be used. It
    ''' shows its own error message on rejection.
    ''' </summary>
    Private Function CheckSize(ByVal FilePath As String)

        ' FileLen gives bytes. Example: 200,000 bytes × 0.00977 = 1954, accepted; 300,000 bytes
        ' gives 2931, which exceeds 2500 and is rejected.
        Dim SizeOfFiles = FileLen(FilePath) * 0.00977


        If SizeOfFiles > 2500 Then
            MessageBox.Show("The selected image file is too big. Please select an image under 256kb.", "Incorrect File Size", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Overwrites backgroundDefault.jpg in the oobe backgrounds folder with the file named in the
    ''' box; True allows replacing an existing file. Errors are only reported, so callers continue.
    ''' </summary>
    Private Sub CopyImage(ByVal txtBox As TextBox)

        Try
            File.Copy(txtBox.Text, System.Environment.SystemDirectory + "/oobe/info/backgrounds/backgroundDefault.jpg", True)
        Catch ex As Exception
            MessageBox.Show("Error copying image to system32/oobe", "Error Copying Image", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Creates at most one missing level per call, then calls itself again, so oobe, then info,
    ''' then backgrounds are built in order. The recursion stops once all three exist. Any failure
    ''' ends the program.
    ''' </summary>
    Private Sub FolderCheck()

        Try

            If Directory.Exists(System.Environment.SystemDirectory + "/oobe") Then
                If Directory.Exists(System.Environment.SystemDirectory + "/oobe/info") Then
                    If Directory.Exists(System.Environment.SystemDirectory + "/oobe/info/backgrounds") Then
                        Exit Sub
                    Else
                        Directory.CreateDirectory(System.Environment.SystemDirectory + "/oobe/info/backgrounds")
                        FolderCheck()
                    End If
                Else
                    Directory.CreateDirectory(System.Environment.SystemDirectory + "/oobe/info")
                    FolderCheck()
                End If
            Else
                Directory.CreateDirectory(System.Environment.SystemDirectory + "/oobe")
                FolderCheck()
            End If

        Catch ex As Exception
            MessageBox.Show("Error In Accessing System32/OOBE files", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub

    ''' <summary>
    ''' Writes all ten slots, empty ones included, so a cleared slot overwrites its stored path. One
    ''' Try covers every write, so a failure partway leaves the later keys unchanged and only shows
    ''' a message.
    ''' </summary>
    Private Sub SaveImages()

        Try
            SaveSetting("logonscreenrotator", "Images", "Image1", txtImage1.Text)
            SaveSetting("logonscreenrotator", "Images", "Image2", txtImage2.Text)
            SaveSetting("logonscreenrotator", "Images", "Image3", txtImage3.Text)
            SaveSetting("logonscreenrotator", "Images", "Image4", txtImage4.Text)
            SaveSetting("logonscreenrotator", "Images", "Image5", txtImage5.Text)
            SaveSetting("logonscreenrotator", "Images", "Image6", txtImage6.Text)
            SaveSetting("logonscreenrotator", "Images", "Image7", txtImage7.Text)
            SaveSetting("logonscreenrotator", "Images", "Image8", txtImage8.Text)
            SaveSetting("logonscreenrotator", "Images", "Image9", txtImage9.Text)
            SaveSetting("logonscreenrotator", "Images", "Image10", txtImage10.Text)
        Catch ex As Exception
            MessageBox.Show("Error in saving to the registry", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads each slot twice, once for the path box and once for the preview picture. A missing key
    ''' yields "", which leaves both blank. Any failure ends the program.
    ''' </summary>
    Private Sub LoadImages()

        Try
            txtImage1.Text = GetSetting("logonscreenrotator", "Images", "Image1", "")
            picImage1.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image1", "")

            txtImage2.Text = GetSetting("logonscreenrotator", "Images", "Image2", "")
            picImage2.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image2", "")

            txtImage3.Text = GetSetting("logonscreenrotator", "Images", "Image3", "")
            picImage3.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image3", "")

            txtImage4.Text = GetSetting("logonscreenrotator", "Images", "Image4", "")
            picImage4.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image4", "")

            txtImage5.Text = GetSetting("logonscreenrotator", "Images", "Image5", "")
            picImage5.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image5", "")

            txtImage6.Text = GetSetting("logonscreenrotator", "Images", "Image6", "")
            picImage6.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image6", "")

            txtImage7.Text = GetSetting("logonscreenrotator", "Images", "Image7", "")
            picImage7.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image7", "")

            txtImage8.Text = GetSetting("logonscreenrotator", "Images", "Image8", "")
            picImage8.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image8", "")

            txtImage9.Text = GetSetting("logonscreenrotator", "Images", "Image9", "")
            picImage9.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image9", "")

            txtImage10.Text = GetSetting("logonscreenrotator", "Images", "Image10", "")
            picImage10.ImageLocation = GetSetting("logonscreenrotator", "Images", "Image10", "")
        Catch ex As Exception
            MessageBox.Show("Error in loading images", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub

    ''' <summary>
    ''' Cancel leaves the slot as it was. An oversized file blanks the box and preview but does not
    ''' call SaveImages, so the stored path stays until the next save. An accepted file is shown and
    ''' all slots are saved at once.
    ''' </summary>
    Private Sub OpenImage(ByVal TxtBox As TextBox, ByVal pic As PictureBox)

        Dim result = dlgImage.ShowDialog()

        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else

            If CheckSize(dlgImage.FileName) = False Then
                TxtBox.Text = ""
                pic.ImageLocation = ""
            Else

                TxtBox.Text = dlgImage.FileName
                pic.ImageLocation = dlgImage.FileName
                Call SaveImages()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Collects the starting slot, applies its image now, and stores it as Initial so the first
    ''' logon run picks a different one. It then installs the executable copy and the logon task,
    ''' and exits the program in every path that gets past the input loop.
    ''' </summary>
    Private Sub btnSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExit.Click
        Dim scr As Integer

        Dim scheduler As TaskScheduler.TaskSchedulerClass = New TaskScheduler.TaskSchedulerClass

        Do

            Try

                ' InputBox returns a string that converts into the Integer scr. Text that is not a
                ' number throws, as does the empty string from Cancel, so either one leaves the
                ' handler without saving anything.
                scr = InputBox("Which boot screen would you like to begin with?", "Choose Initial Screen", "1")

            Catch ex As Exception
                Exit Sub
            End Try

            ' Only 1 through 10 leave the loop. Any other number offers Retry, and any other
            ' choice abandons the handler.
            If scr = "1" OrElse scr = "2" OrElse scr = "3" OrElse scr = "4" OrElse scr = "5" OrElse scr = "6" OrElse scr = "7" OrElse scr = "8" OrElse scr = "9" OrElse scr = "10" Then
                Exit Do
            Else
                Dim selection As DialogResult
                selection = MessageBox.Show("Number must be between 1 and 10", "Incorrect Entry", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                If selection <> Windows.Forms.DialogResult.Retry Then
                    Exit Sub
                End If
            End If

        Loop

        ' Copies the selected slot at once. An empty or missing path only produces CopyImage's
        ' error message.
        If scr = "1" Then
            CopyImage(txtImage1)
        ElseIf scr = "2" Then
            CopyImage(txtImage2)
        ElseIf scr = "3" Then
            CopyImage(txtImage3)
        ElseIf scr = "4" Then
            CopyImage(txtImage4)
        ElseIf scr = "5" Then
            CopyImage(txtImage5)
        ElseIf scr = "6" Then
            CopyImage(txtImage6)
        ElseIf scr = "7" Then
            CopyImage(txtImage7)
        ElseIf scr = "8" Then
            CopyImage(txtImage8)
        ElseIf scr = "9" Then
            CopyImage(txtImage9)
        ElseIf scr = "10" Then
            CopyImage(txtImage10)
        End If

        Try
            SaveSetting("logonscreenrotator", "Images", "Initial", scr)
            ' The copy is the program the task starts. frmMain_Load takes the rotation path only
            ' when started from this folder.
            File.Copy(Application.ExecutablePath, System.Environment.SystemDirectory.Chars(0) + ":\logonscreenrotator\logonscreenrotator.exe", True)

            ' Connect with no arguments attaches to the local Task Scheduler service as the
            ' current user.
            scheduler.Connect()

            Dim td As TaskScheduler.ITaskDefinition = scheduler.NewTask(0)

            ' The task starts at user logon, which is when frmMain_Load sees the start path and
            ' runs BootUp.
            td.Triggers.Create(TaskScheduler._TASK_TRIGGER_TYPE2.TASK_TRIGGER_LOGON)

            td.RegistrationInfo.Author = "LogonScreenRotator"
            td.RegistrationInfo.Description = "LogonScreenRotator"
            td.Settings.DisallowStartIfOnBatteries = False
            td.Settings.StopIfGoingOnBatteries = False
            td.Settings.RunOnlyIfIdle = False
            ' The task runs with the highest run level. BootUp writes into the system directory,
            ' which a standard run level could not do.
            td.Principal.RunLevel = TaskScheduler._TASK_RUNLEVEL.TASK_RUNLEVEL_HIGHEST

            Dim action As TaskScheduler.IExecAction = td.Actions.Create(TaskScheduler._TASK_ACTION_TYPE.TASK_ACTION_EXEC)
            action.Id = "LogonScreenRotator"

            ' This path and the copy destination above have to name the same folder. frmMain_Load
            ' recognises a logon run by this location.
            action.Path = System.Environment.SystemDirectory.Chars(0) + ":\LogonScreenRotator\LogonScreenRotator.exe"
            action.WorkingDirectory = System.Environment.SystemDirectory.Chars(0) + ":\LogonScreenRotator"

            Dim rootFolder As TaskScheduler.ITaskFolder = scheduler.GetFolder("\")
            ' Registering under the same name "LogonScreenRotator" replaces an earlier
            ' registration of that task. The interactive token runs it in the logged-on user's
            ' session.
            rootFolder.RegisterTaskDefinition("LogonScreenRotator", td, 6, "", "", TaskScheduler._TASK_LOGON_TYPE.TASK_LOGON_INTERACTIVE_TOKEN, "")

        Catch ex As Exception
            ' A failure here still falls through to End, so the form closes even when the task was
            ' not registered.
            MessageBox.Show("Unable to add program to startup", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        End 'Closing The Form

    End Sub

    ''' <summary>
    ''' Each of the ten buttons passes its own matching text box and picture box, which is how
    ''' OpenImage knows which slot to fill.
    ''' </summary>
    Private Sub btnImage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage1.Click
        OpenImage(txtImage1, picImage1)
    End Sub

    Private Sub btnImage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage2.Click
        OpenImage(txtImage2, picImage2)
    End Sub

    Private Sub btnImage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage3.Click
        OpenImage(txtImage3, picImage3)
    End Sub

    Private Sub btnImage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage4.Click
        OpenImage(txtImage4, picImage4)
    End Sub

    Private Sub btnImage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage5.Click
        OpenImage(txtImage5, picImage5)
    End Sub

    Private Sub btnImage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage6.Click
        OpenImage(txtImage6, picImage6)
    End Sub

    Private Sub btnImage7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage7.Click
        OpenImage(txtImage7, picImage7)
    End Sub

    Private Sub btnImage8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage8.Click
        OpenImage(txtImage8, picImage8)
    End Sub

    Private Sub btnImage9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage9.Click
        OpenImage(txtImage9, picImage9)
    End Sub

    Private Sub btnImage10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage10.Click
        OpenImage(txtImage10, picImage10)
    End Sub
End Class
