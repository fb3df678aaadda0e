' Sizes group boxes to fit their contents. The attach methods hook SizeChanged on each direct
' child of a group box, or of every group box directly inside a container. When a hooked child
' resizes, the handler recomputes its parent box's size from the farthest child edge and the
' caption width. Children added after attaching are not hooked.
Imports Telerik.WinControls.UI

Namespace TelerikHelper.RadGroupBoxHelper
    Friend Class RadGroupBoxGeneralHelper
        Public Sub AttachAllRadGroupBoxesForAutoGrowResize(ByVal theGroupBoxContainerControl As Control)
            For Each eachControl As Control In theGroupBoxContainerControl.Controls
                Dim theCurrentGroupBox As RadGroupBox = TryCast(eachControl, RadGroupBox)
                If theCurrentGroupBox IsNot Nothing Then AttachRadGroupBoxChildControlSizeChangedEvent(theCurrentGroupBox)
            Next
        End Sub

        Public Sub AttachRadGroupBoxChildControlSizeChangedEvent(ByVal theGroupBox As RadGroupBox)
            For Each ChildControl As Control In theGroupBox.Controls
                ' Calling this twice for the same box adds a second handler, so each child resize
                ' then runs the recompute twice.
                AddHandler ChildControl.SizeChanged, AddressOf RadGroupBoxChildControl_SizeChanged
            Next
        End Sub

        Private Sub RadGroupBoxChildControl_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim theControl As Control = TryCast(sender, Control)
            If theControl IsNot Nothing AndAlso theControl.Parent IsNot Nothing Then
                ' The parent is read when the event fires, so a child moved out of its group box
                ' no longer resizes it.
                Dim theGroupBox As RadGroupBox = TryCast(theControl.Parent, RadGroupBox)
                If theGroupBox IsNot Nothing Then AutoGrowResizeRadGroupBoxByContent(theGroupBox)
            End If
        End Sub

        'Help to auto grow RadGroupBox
        Public Sub AutoGrowResizeRadGroupBoxByContent(ByVal theGroupBox As RadGroupBox)
            Dim theWidth As Integer = 0
            Dim theHeight As Integer = 0

            'get max width and height of child controls
            For Each ChildControl As Control In theGroupBox.Controls
                ' These are right and bottom edges in the box's client coordinates: a child at
                ' X=10 with width 100 reaches 110, which the padding below turns into 128.
                Dim theCurrentWidth As Integer = ChildControl.Location.X + ChildControl.Size.Width
                Dim theCurrentHeight As Integer = ChildControl.Location.Y + ChildControl.Size.Height
                If theCurrentWidth > theWidth Then theWidth = theCurrentWidth
                If theCurrentHeight > theHeight Then theHeight = theCurrentHeight
            Next

            'add a bit more white space
            theWidth = theWidth + 18
            theHeight = theHeight + 13

            'get caption string width
            Dim stringSize As SizeF
            Using g As Graphics = theGroupBox.CreateGraphics()
                stringSize = g.MeasureString(theGroupBox.Text, theGroupBox.Font)
            End Using
            ' A caption measuring 100 pixels needs 140, which would replace that 128.
            Dim captionWidth As Integer = CInt(stringSize.Width + 40.0F)
            If captionWidth > theWidth Then theWidth = captionWidth

            'set the auto size group box
            If theWidth > theGroupBox.MinimumSize.Width Then
                theGroupBox.Width = theWidth
            End If
            If theHeight > theGroupBox.MinimumSize.Height Then
                theGroupBox.Height = theHeight
            End If
        End Sub
    End Class
End Namespace
