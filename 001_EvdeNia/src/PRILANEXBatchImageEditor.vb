Friend Class PRILANEXBatchImageEditor
    'This imports an API that makes a sleep function
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    Private Sub cmdChangeLocation_Click(sender As System.Object, e As System.EventArgs) Handles cmdChangeLocation.Click
        'This lets the user select a directory
        Dim testdir As New FolderBrowserDialog()


        If testdir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' DirectoryBox is read-only, so this dialog is the only way the user sets the folder.
            DirectoryBox.Text = testdir.SelectedPath
        End If

    End Sub

    Private Sub cmdGo_Click(sender As System.Object, e As System.EventArgs) Handles cmdGo.Click

        ' Lets try this code out
        Try
            ' Make sure the directory exists
            If My.Computer.FileSystem.DirectoryExists(DirectoryBox.Text) = True Then
                ' Make sure a file type is selected
                If ComboBoxFileToUse.Text = ".jpg" Or ComboBoxFileToUse.Text = ".bmp" Then
                    ' Set the maximum and value of the progress bar
                    ProgressBarInfo.Maximum = System.IO.Directory.GetFiles(DirectoryBox.Text).Length


                    ' Maximum counts every file in the folder, not only the chosen type, so one
                    ' step per matching file can never push Value past it; after the loop the bar
                    ' is filled to Maximum.
                    ProgressBarInfo.Value = 0

                    ' make the directory that specified files will be sent to

                    My.Computer.FileSystem.CreateDirectory(DirectoryBox.Text & "\Batch Edited")

                    'Get a list of all the files the user specified
                    Dim files As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(
                            DirectoryBox.Text, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*" & ComboBoxFileToUse.Text)
                    Dim ctr As Integer

                    ' this allows goes through every file
                    For Each File As String In files
                        ' Disable the form so changes cannot be made mid editing
                        Me.Enabled = False
                        Dim filenametosave As String = Nothing
                        ' Get the name of the file
                        ctr = File.Length - 1
                        ' Walks back from the last character to the final separator, so
                        ' filenametosave keeps the name with its extension, e.g. "C:\Pics\a.jpg"
                        ' gives "a.jpg". GetFiles returns paths that include the folder, so a
                        ' separator is found before ctr runs out.
                        Do While File.Chars(ctr) <> IO.Path.DirectorySeparatorChar
                            filenametosave = File.Chars(ctr) & filenametosave
                            ctr = ctr - 1
                        Loop
                        ' create a new curbmp image that will be imported with the photo
                        Dim curbmp As New Bitmap(File)

                        ' Figure out what rotation to use
                        If chckRotate90Left.Checked = True Then curbmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
                        ' The rotation buttons share RotatePanel, so at most one of these three
                        ' rotations runs.
                        If chckRotate90Right.Checked = True Then curbmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
                        If chckRotate180.Checked = True Then curbmp.RotateFlip(RotateFlipType.Rotate180FlipNone)

                        ' Figure out what colour toning to use
                        If chckGrayscale.Checked = True Then curbmp = SYVERELImageEffects.MakeGrayscale(curbmp, False)
                        If chckSepia.Checked = True Then curbmp = SYVERELImageEffects.MakeSepia(curbmp, False)

                        ' Figure out what effects to use
                        If chckInvertColour.Checked = True Then curbmp = SYVERELImageEffects.InvertColouring(curbmp, False)

                        ' Figure out what RGB intensity to
                        If chckRedIntensity.Checked = True Then curbmp = SYVERELImageFunctions.SetIntensity(curbmp, SYVERELStylesAndTypes.ColourType.Red, False, 0, 0, 0, 0, 0)
                        ' The intensity buttons share IntensityPanel, so at most one channel is
                        ' changed per image.
                        If chckGreenIntensity.Checked = True Then curbmp = SYVERELImageFunctions.SetIntensity(curbmp, SYVERELStylesAndTypes.ColourType.Green, False, 0, 0, 0, 0, 0)
                        If chckBlueIntensity.Checked = True Then curbmp = SYVERELImageFunctions.SetIntensity(curbmp, SYVERELStylesAndTypes.ColourType.Blue, False, 0, 0, 0, 0, 0)
                        ' Whether to add a reflection or not
                        If chckReflection.Checked = True Then curbmp = SYVERELImageEffects.ImageReflect(curbmp, 100, False)

                        ' save the current bmp file
                        curbmp.Save(IO.Path.Combine(DirectoryBox.Text, "Batch Edited", filenametosave))
                        curbmp.Dispose()
                        ' Re-enable the form
                        Me.Enabled = True
                        ' Increment the progress bar
                        ProgressBarInfo.Value = ProgressBarInfo.Value + 1

                        ' little delay
                        Sleep(100)
                    Next
                    ' set the progress bar to as if it was complete
                    ProgressBarInfo.Value = ProgressBarInfo.Maximum


                    ' Messagebox telling the user the task is done
                    If MsgBox("Batch editor is finished working on the images. These images can be found here: " & vbCrLf & vbCrLf & DirectoryBox.Text & "\Batch Edited\" & vbCrLf & vbCrLf &
                              "Would you like to go to this folder now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Start the windows explorer
                        Process.Start(DirectoryBox.Text & "\Batch Edited")
                    End If
                    ' closes the form 
                    Me.Close()
                Else
                    MsgBox("Please select a file type to search for", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Please select a valid directory", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' An exception mid-loop skips the re-enable inside the loop, so without this the form
            ' would stay disabled.
            Me.Enabled = True
            MsgBox("A generic error occured. Please try again later", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Batch_Image_Editor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Index 1 is ".jpg" in the designer's item list, which makes the file-type check in
        ' cmdGo_Click pass by default. Reordering those items changes the default type.
        ComboBoxFileToUse.SelectedIndex = 1
    End Sub

End Class
