Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The tests drive the image window as a user does: menu items, the mouse on the canvas, and the
' dialogs answered through their own boxes and buttons once shown.
Module Ui
    ''' <summary>Clicks a control at a point, in the order Windows Forms raises the events.</summary>
    Sub Click(target As Control, x As Integer, y As Integer)
        Drag(target, MouseButtons.Left, New Point(x, y))
    End Sub

    ''' <summary>
    ''' Shows the program's main window as the program starts it with no arguments, on a fresh
    ''' registry key of its own.
    ''' </summary>
    Sub ShowMainWindow(main As Form)
        If main.Visible Then Exit Sub
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Rennerex's Business\Elements Office Ultra\Painter Pro Ultra Edition", False)
        Dim program As Object = Painter_Pro_Ultra_Edition.My.MyProject.Application
        program.GetType.GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(program, New List(Of String)().AsReadOnly)
        main.Show()
    End Sub

    Function NewPicture(width As Integer, height As Integer, colour As Color, Optional extension As String = ".png") As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "painterpro" & Guid.NewGuid.ToString("N") & extension)
        Using picture As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(colour)
                g.FillRectangle(Brushes.Yellow, 0, 0, width \ 2, height \ 2)
            End Using
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function
End Module
