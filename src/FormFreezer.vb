''' <summary>
''' Hides a form's rebuilding behind a screenshot of its client area. Freeze and Unfreeze calls
''' nest.
''' </summary>
Public Class FormFreezer
    Implements IDisposable

    Dim TargetForm As Form
    Dim PictureBox As PictureBox
    Dim FreezeCount As Integer = 0

    ' Freeze on construction to avoid a flickering window
    Public Sub New(ByVal form As Form, Optional ByVal freezeIt As Boolean = False)
        Me.TargetForm = form
        If freezeIt Then Freeze()
    End Sub

    ' Freeze the form's size and image
    Public Sub Freeze()
        ' If reentrant call then just count calls
        FreezeCount += 1
        ' Nested calls only count, so each one needs a matching Unfreeze.
        If FreezeCount > 1 Then Exit Sub

        ' Create a PictureBox
        PictureBox = New PictureBox
        ' AutoSize sizes the PictureBox to the bitmap, which matches the client area.
        PictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        ' Make it the same image as the form
        Dim g As Graphics
        g = TargetForm.CreateGraphics
        With TargetForm.ClientRectangle
            PictureBox.Image = New Bitmap(.Width, .Height, g)
            g.Dispose()

            'Make a graphics object from the empty image:
            g = Graphics.FromImage(PictureBox.Image)

            ' This copies screen pixels, so any window overlapping the form is captured as
            ' well.
            g.CopyFromScreen(TargetForm.PointToScreen(New Point(.Left, .Top)), New Point, New Size(.Width, .Height))
            g.Dispose()
        End With

        'Add it and bring it to the front
        TargetForm.Controls.Add(PictureBox)
        PictureBox.BringToFront()
    End Sub

    ' Unfreeze the form size and image (use force to force immediate unfreeze)
    Public Sub Unfreeze(Optional ByVal force As Boolean = False)
        ' No need to do anything if not frozen
        If FreezeCount = 0 Then Exit Sub

        ' If force, or no more reentrant calls remaining then unfreeze
        FreezeCount -= 1
        ' Force drops every nesting level at once.
        If force Then FreezeCount = 0
        If FreezeCount > 0 Then Exit Sub

        TargetForm.Controls.Remove(PictureBox)
        PictureBox.Image.Dispose()
        PictureBox.Dispose()
        PictureBox = Nothing
    End Sub

    ' True if the form's size and image are currently frozen
    Public ReadOnly Property IsFrozen() As Boolean
        Get
            Return FreezeCount > 0
        End Get
    End Property

    ''' <summary>
    ''' Dispose fully unfreezes whatever the nesting depth, so a Using block always restores the
    ''' form.
    ''' </summary>
    Public Overridable Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Make sure that we're unfrozen
        Unfreeze(True)
    End Sub
End Class
