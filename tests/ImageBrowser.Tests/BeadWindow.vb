Imports System.Drawing.Imaging
Imports System.Reflection

''' <summary>
''' Test helper: draws bead PNG files of the given sizes and colours into the program's folder,
''' opens the main window as the program does, and removes the files and the window again.
''' </summary>
Friend NotInheritable Class BeadWindow
    Implements IDisposable

    Friend Shared ReadOnly Folder As String = IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location)
    ''' <summary>Bead n is painted in colour n: red, green, blue, then other distinct colours.</summary>
    Friend Shared ReadOnly Colors() As Color = Enumerable.Range(0, 12).Select(Function(n) Color.FromArgb(If(n = 0, 255, n * 20), If(n = 1, 128, 0), If(n = 2, 255, n * 10))).ToArray()
    Friend ReadOnly Window As MainForm
    Friend ReadOnly Files As New List(Of String)

    Shared Sub New()
        ' Mono's Windows Forms closes every window after an error that nothing handles, such as
        ' the one the blank string payload causes at start; the program's start handles it too.
        AddHandler Application.ThreadException, Sub(sender, e) Console.WriteLine(e.Exception.Message)
    End Sub

    Friend Sub New(ParamArray sizes() As Size)
        For index As Integer = 0 To sizes.Length - 1
            Files.Add(IO.Path.Combine(Folder, "bead" & index & ".png"))
            Using bead As New Bitmap(sizes(index).Width, sizes(index).Height)
                Using painter As Graphics = Graphics.FromImage(bead)
                    painter.Clear(Colors(index))
                End Using
                bead.Save(Files(index), ImageFormat.Png)
            End Using
        Next
        Window = New MainForm()
        Window.Show()
    End Sub

    ''' <summary>Clicks bead n in the bead list, which makes it the current bead.</summary>
    Friend Sub Pick(bead As Integer)
        Window.BeadsListBox.SelectedItem = IO.Path.GetFileName(Files(bead))
    End Sub

    ''' <summary>Picks the bead, then clicks the select button of the slot.</summary>
    Friend Sub Place(bead As Integer, slot As Integer)
        Pick(bead)
        SelectButtons()(slot - 1).PerformClick()
    End Sub

    Friend Function SlotBoxes() As PictureBox()
        With Window
            Return {.Bead01PictureBox, .Bead02PictureBox, .Bead03PictureBox, .Bead04PictureBox, .Bead05PictureBox, .Bead06PictureBox,
                    .Bead07PictureBox, .Bead08PictureBox, .Bead09PictureBox, .Bead10PictureBox, .Bead11PictureBox, .Bead12PictureBox}
        End With
    End Function

    Friend Function SelectButtons() As Button()
        With Window
            Return {.Select01Button, .Select02Button, .Select03Button, .Select04Button, .Select05Button, .Select06Button,
                    .Select07Button, .Select08Button, .Select09Button, .Select10Button, .Select11Button, .Select12Button}
        End With
    End Function

    ''' <summary>The colour of the bead in each slot, in slot order; Empty for an empty slot.</summary>
    Friend Function SlotColors() As Color()
        Return SlotBoxes().Select(Function(box) If(box.Image Is Nothing, Color.Empty, ColorAt(box.Image, 0, 0))).ToArray()
    End Function

    Friend Shared Function ColorAt(picture As Image, x As Integer, y As Integer) As Color
        Return Color.FromArgb(DirectCast(picture, Bitmap).GetPixel(x, y).ToArgb())
    End Function

    ''' <summary>Raises a mouse event on a control, as a move or a click of the mouse does.</summary>
    Friend Shared Sub Raise(target As Control, handler As String, args As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        For Each file As String In Files.Concat({"ImageBrowser.ini", "ImageBrowser.log"})
            IO.File.Delete(IO.Path.Combine(Folder, file))
        Next
    End Sub

End Class
