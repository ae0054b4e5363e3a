Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Reflection
Imports System.Windows.Forms.Design

''' <summary>The titled container hosted on a form, set up as the slip list's search panel.</summary>
Public Class BorderContainerTests
    ''' <summary>
    ''' Builds the slip list's search panel on a shown 500x300 form. The numbers are relied on
    ''' below: 128 is the restored height, and 25 is both the header height and the collapsed client
    ''' height. The y band 2..22 in IsDark and y = 12 in the clicks lie inside that header. Of the
    ''' two children, the TextBox is visible and the Label is hidden, so restoring has to give each
    ''' back its own visibility.
    ''' </summary>
    Private Shared Function Hosted() As BorderContainer.BorderContainer
        Dim host As New Form With {.Size = New Size(500, 300)}
        Dim box As New BorderContainer.BorderContainer With {.BorderStyle = BorderStyle.FixedSingle, .Dock = DockStyle.Top, .Height = 128}
        box.BorderDetails.HeaderDetails.Height = 25
        box.BorderDetails.HeaderDetails.BackgroundColor = "215, 227, 242"
        box.BorderDetails.HeaderDetails.MouseOverColor = "255, 200, 200"
        box.BorderDetails.HeaderDetails.ShowHider = True
        box.BorderDetails.BorderColor = "255, 0, 0"
        box.Controls.Add(New TextBox With {.Location = New Point(20, 40)})
        box.Controls.Add(New Label With {.Location = New Point(20, 80), .Visible = False})
        host.Controls.Add(box)
        ' The form is shown so the container has live window handles and a final ClientSize before
        ' any paint, click or invalidation check.
        host.Show()
        Return box
    End Function

    ''' <summary>Calls a protected handler (OnPaint, OnMouseClick...) as the window's messages do.</summary>
    Private Shared Sub Raise(box As Control, handler As String, e As EventArgs)
        ' Looks up the protected On* method as declared on Control. Invoking it still dispatches
        ' to the container's override, so the container's own paint and mouse handling run.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
    End Sub

    Private Shared Sub Click(box As Control, handler As String, x As Integer)
        ' Sends a single left click at (x, 12), which is inside the 25-pixel header band.
        Raise(box, handler, New MouseEventArgs(MouseButtons.Left, 1, x, 12, 0))
    End Sub

    Private Shared Function Painted(box As Control) As Bitmap
        ' Paints into an off-screen bitmap the size of the client area, so the pixel checks do not
        ' depend on what is on screen.
        Dim shot As New Bitmap(box.ClientSize.Width, box.ClientSize.Height)
        Using g = Graphics.FromImage(shot)
            Raise(box, "OnPaint", New PaintEventArgs(g, box.ClientRectangle))
        End Using
        Return shot
    End Function

    ''' <summary>Whether the header's text band holds text (dark pixels) between the two x.</summary>
    Private Shared Function IsDark(shot As Bitmap, fromX As Integer, toX As Integer) As Boolean
        ' Looks for any pixel with brightness under 0.3 in columns fromX to toX - 1. The light
        ' header (215, 227, 242) has a brightness of (242 + 215) / 2 / 255 ≈ 0.90, so only the
        ' dark text glyphs pass the test.
        For x = fromX To toX - 1
            For y = 2 To 22
                If shot.GetPixel(x, y).GetBrightness() < 0.3 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub TitledContainer_DrawsItsHeaderAndBordersFromTheSettings()
        Dim box = Hosted()
        Dim redrawn As Boolean
        ' The Invalidated handler proves that setting the header text requests a repaint by
        ' itself.
        AddHandler box.Invalidated, Sub() redrawn = True
        box.BorderDetails.HeaderDetails.Text = "ABC"
        Assert.True(redrawn)
        Dim shot = Painted(box)
        ' The middle column is Width \ 2 (integer division). With the default alignment, the text
        ' "ABC" must fall entirely to the left of it.
        Dim middle = shot.Width \ 2
        Assert.Equal(Color.FromArgb(215, 227, 242).ToArgb(), shot.GetPixel(middle, 12).ToArgb())
        ' And, rather than AndAlso, runs both scans. The last 30 columns are left out because the
        ' hider, clicked at Width - 15, is drawn there.
        Assert.True(IsDark(shot, 0, middle) And Not IsDark(shot, middle, shot.Width - 30))
        ' Column 0 at y = 60 is the left border below the header, and y = 24 is the last row of
        ' the 25-pixel header. Both must carry the red from "255, 0, 0".
        Assert.Equal({Color.Red.ToArgb(), Color.Red.ToArgb()}, {shot.GetPixel(0, 60).ToArgb(), shot.GetPixel(middle, 24).ToArgb()})
        box.BorderDetails.HeaderDetails.TextAlignment = BorderContainer.HeaderDetailClass.HeaderAlignmentType.Right
        box.BorderDetails.ShowLeft = False
        ' A mouse move to (100, 12) puts the pointer over the header, so the next paint must use
        ' MouseOverColor instead of the background colour.
        Raise(box, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 100, 12, 0))
        shot = Painted(box)
        Assert.Equal(Color.FromArgb(255, 200, 200).ToArgb(), shot.GetPixel(middle, 12).ToArgb())
        Assert.True(IsDark(shot, middle, shot.Width - 30) And Not IsDark(shot, 0, middle))
        ' With ShowLeft set to False, column 0 is no longer painted in the border colour.
        Assert.NotEqual(Color.Red.ToArgb(), shot.GetPixel(0, 60).ToArgb())
    End Sub

    <Fact>
    Public Sub CollapseAndRestore_KeepEachChildsVisibilityAndRaiseResized()
        Dim box = Hosted()
        ' Records the state carried by each Resized event, in the order raised.
        Dim states As New List(Of BorderContainer.BorderContainer.ResizeType)
        AddHandler box.Resized, Sub(state) states.Add(state)
        ' Setting CurrentState raises Resized on its own. It leaves only the 25-pixel header and
        ' hides the TextBox.
        box.CurrentState = BorderContainer.BorderContainer.ResizeType.ToMaximize
        Assert.Equal(25, box.ClientSize.Height)
        Assert.False(box.Controls(0).Visible)
        ' A double-click in the header restores the full 128-pixel height. The TextBox becomes
        ' visible again, but the Label stays hidden as it was before collapsing.
        Click(box, "OnMouseDoubleClick", 100)
        Assert.Equal(128, box.Height)
        Assert.Equal({True, False}, {box.Controls(0).Visible, box.Controls(1).Visible})
        ' A click on the hider collapses the panel again. That makes the three Resized events: one
        ' from the setter, one from the double-click and one from this click.
        Click(box, "OnMouseClick", box.ClientSize.Width - 15)
        Assert.Equal({BorderContainer.BorderContainer.ResizeType.ToMaximize, BorderContainer.BorderContainer.ResizeType.ToOriginal,
                      BorderContainer.BorderContainer.ResizeType.ToMaximize}, states.ToArray())
    End Sub

    <Fact>
    Public Sub HeaderClicks_DoNotCollapseWhereRefused()
        Dim box = Hosted()
        ' With Dock set to Fill, the hider click must not collapse the panel. With AutoCollapse
        ' False, the double-click must not either. If either had collapsed it, the final state
        ' would not be ToOriginal.
        box.Dock = DockStyle.Fill
        Click(box, "OnMouseClick", box.ClientSize.Width - 15)
        box.BorderDetails.HeaderDetails.AutoCollapse = False
        Click(box, "OnMouseDoubleClick", 100)
        Assert.Equal(BorderContainer.BorderContainer.ResizeType.ToOriginal, box.CurrentState)
    End Sub

    <Fact>
    Public Sub ActivationButton_ShowsTheActivationMenuWhenUsed()
        Dim box = Hosted()
        Dim menu = box.BorderDetails.HeaderDetails.ActivationMenu
        ' The menu is given one item so it has something to show when opened.
        menu.Items.Add("メニュー")
        box.BorderDetails.HeaderDetails.ShowActivation = True
        box.BorderDetails.HeaderDetails.UseActivationMenu = False
        ' Width - 38 is left of the hider at Width - 15, where the activation button is clicked.
        ' While UseActivationMenu is False, that click must not open the menu.
        Click(box, "OnMouseClick", box.ClientSize.Width - 38)
        Assert.False(menu.Visible)
        box.BorderDetails.HeaderDetails.UseActivationMenu = True
        Click(box, "OnMouseClick", box.ClientSize.Width - 38)
        Assert.True(menu.Visible)
        ' The open menu is closed so it does not stay on screen for later tests.
        menu.Close()
    End Sub

    <Fact>
    Public Sub ColorEditor_EditsTheRgbTextsOfThePropertyGrid()
        Dim details = Hosted().BorderDetails
        ' Works on the property descriptor the property grid would use. Its UITypeEditor must be
        ' ColorEditor.
        Dim colour = TypeDescriptor.GetProperties(details)("BorderColor")
        Dim editor = CType(colour.GetEditor(GetType(UITypeEditor)), UITypeEditor)
        Assert.IsType(Of BorderContainer.ColorEditor)(editor)
        ' The Picker selects DarkGray in whatever list offers it, so the edited text must be
        ' DarkGray's RGB, 169, 169, 169.
        colour.SetValue(details, editor.EditValue(Nothing, New Picker(Color.DarkGray), colour.GetValue(details)))
        Assert.Equal("169, 169, 169", details.BorderColor)
        Assert.False(colour.ShouldSerializeValue(details))
        ' Color.Empty is in no list, so nothing is picked and the current text comes back
        ' unchanged.
        Assert.Equal("1, 2, 3", editor.EditValue(Nothing, New Picker(Color.Empty), "1, 2, 3"))
        ' The grid's text of the nested settings rows, and settings converted from the object given.
        For Each value As Object In {details, details.HeaderDetails}
            ' Both nested settings objects must turn into text for their collapsed rows in the
            ' grid.
            Assert.IsType(Of String)(TypeDescriptor.GetConverter(value).ConvertTo(value, GetType(String)))
        Next
        ' ConvertFrom, given an object of the same settings class, must return settings that carry
        ' that object's values.
        Dim border = TypeDescriptor.GetConverter(details).ConvertFrom(New BorderContainer.BorderDetailClass With {.BorderColor = "1, 2, 3"})
        Dim header = TypeDescriptor.GetConverter(details.HeaderDetails).ConvertFrom(New BorderContainer.HeaderDetailClass With {.Text = "見出し"})
        Assert.Equal({"1, 2, 3", "見出し"}, {CType(border, BorderContainer.BorderDetailClass).BorderColor, CType(header, BorderContainer.HeaderDetailClass).Text})
    End Sub

    ''' <summary>The grid's drop-down service: the user picks the given colour from the picker's lists.</summary>
    Private Class Picker : Implements IServiceProvider, IWindowsFormsEditorService
        Private ReadOnly _colour As Color
        Public Sub New(colour As Color)
            _colour = colour
        End Sub
        Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
            ' Answers every service request with itself, so the editor's request for
            ' IWindowsFormsEditorService gets this picker.
            Return Me
        End Function
        ''' <summary>
        ''' Called while the editor waits, it acts as the user. It walks the dropped-down control
        ''' and all its children recursively, selects the colour in each ListBox that contains it,
        ''' and returns at once.
        ''' </summary>
        Public Sub DropDownControl(control As Control) Implements IWindowsFormsEditorService.DropDownControl
            Dim list = TryCast(control, ListBox)
            If list IsNot Nothing AndAlso list.Items.Contains(_colour) Then list.SelectedItem = _colour
            For Each child As Control In control.Controls
                DropDownControl(child)
            Next
        End Sub
        Public Sub CloseDropDown() Implements IWindowsFormsEditorService.CloseDropDown
        End Sub
        Public Function ShowDialog(dialog As Form) As DialogResult Implements IWindowsFormsEditorService.ShowDialog
            ' Any dialog the editor opens is answered with Cancel.
            Return DialogResult.Cancel
        End Function
    End Class
End Class
