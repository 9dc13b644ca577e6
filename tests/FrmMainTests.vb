Imports System.Reflection
Imports valmeRo

''' <summary>
''' The editor's main window, driven through its menu items and its canvas.
''' </summary>
Public Class FrmMainTests

    ''' <summary>
    ''' Runs a check against a shown main window, which shows the canvas's skin at start.
    ''' </summary>
    Private Sub WithMainWindow(ByVal check As Action(Of frmMain))
        ' Show runs the form's start-up, after which the grid must hold the canvas's skin. Using
        ' disposes the form even when the check fails.
        Using form As New frmMain
            form.Show()
            Assert.Same(form.braneVia1.InputSystem, form.PropertyGrid1.SelectedObject)
            check(form)
        End Using
    End Sub

    <Fact>
    Public Sub AddKeyPutsANewKeyInTheSkinAndTheGrid()
        WithMainWindow(Sub(form)
                           form.AddKeyToolStripMenuItem.PerformClick()
                           Assert.Equal(1, form.braneVia1.InputSystem.Buttons.Count)
                           Assert.Same(form.braneVia1.InputSystem.Buttons(0), form.PropertyGrid1.SelectedObject)
                       End Sub)
    End Sub

    <Fact>
    Public Sub RemoveKeyTakesTheKeyInTheGridOutOfTheSkin()
        WithMainWindow(Sub(form)
                           form.AddKeyToolStripMenuItem.PerformClick()
                           ' Each added key is put in the grid. After two adds the grid holds
                           ' Buttons(1), so Remove must take out that one and keep Buttons(0).
                           form.AddKeyToolStripMenuItem.PerformClick()
                           Dim kept As InputButton = form.braneVia1.InputSystem.Buttons(0)
                           form.RemoveKeyToolStripMenuItem.PerformClick()
                           Assert.Equal(1, form.braneVia1.InputSystem.Buttons.Count)
                           Assert.Same(kept, form.braneVia1.InputSystem.Buttons(0))
                           Assert.Same(form.braneVia1.InputSystem, form.PropertyGrid1.SelectedObject)
                           ' With the skin in the grid there is no key to remove.
                           form.RemoveKeyToolStripMenuItem.PerformClick()
                           Assert.Equal(1, form.braneVia1.InputSystem.Buttons.Count)
                       End Sub)
    End Sub

    <Fact>
    Public Sub CanvasSelectionReachesTheGrid()
        WithMainWindow(Sub(form)
                           form.AddKeyToolStripMenuItem.PerformClick()
                           ' Application properties are shown first, so the grid holds another
                           ' object and only the canvas press can bring the key into it.
                           form.ApplicationPropertiesToolStripMenuItem.PerformClick()
                           ' OnMouseDown is protected on Control, so it is reached through
                           ' reflection. Invoke still runs braneVia's override.
                           Dim press As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                           ' The test counts on (5,5) hitting the added key and (200,200) hitting
                           ' none. A key left at its default position (0,0) with size 24 by 24
                           ' covers the first point but not the second.
                           press.Invoke(form.braneVia1, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                           Assert.Same(form.braneVia1.InputSystem.Buttons(0), form.PropertyGrid1.SelectedObject)
                           press.Invoke(form.braneVia1, {New MouseEventArgs(MouseButtons.Left, 1, 200, 200, 0)})
                           Assert.Same(form.braneVia1.InputSystem, form.PropertyGrid1.SelectedObject)
                       End Sub)
    End Sub

    <Fact>
    Public Sub ApplicationPropertiesShowsTheProgramsOwnObject()
        WithMainWindow(Sub(form)
                           form.ApplicationPropertiesToolStripMenuItem.PerformClick()
                           Dim shown As Object = form.PropertyGrid1.SelectedObject
                           Assert.IsType(Of CButtonProperties)(shown)
                           form.AddKeyToolStripMenuItem.PerformClick()
                           ' The second click comes after a key was added and must return the same
                           ' instance, so the form keeps one properties object rather than making
                           ' a new one each time.
                           form.ApplicationPropertiesToolStripMenuItem.PerformClick()
                           Assert.Same(shown, form.PropertyGrid1.SelectedObject)
                       End Sub)
    End Sub

    ''' <summary>
    ''' The grid's row for the named property.
    ''' </summary>
    Private Function GridRow(ByVal grid As PropertyGrid, ByVal name As String) As GridItem
        ' The search starts from the selected row, which must exist, and climbs to the root.
        Dim root As GridItem = grid.SelectedGridItem
        While root.Parent IsNot Nothing
            root = root.Parent
        End While
        ' Only the root's direct children are searched, and a name not among them gives Nothing.
        For Each row As GridItem In root.GridItems
            If row.PropertyDescriptor.Name = name Then Return row
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub NewEmptiesTheSkinAndShowsIt()
        WithMainWindow(Sub(form)
                           ' The skin gets a name and, after two adds and one remove, one key, so
                           ' New has something to clear.
                           form.braneVia1.InputSystem.SkinName = "Dark"
                           form.AddKeyToolStripMenuItem.PerformClick()
                           form.AddKeyToolStripMenuItem.PerformClick()
                           form.RemoveKeyToolStripMenuItem.PerformClick()
                           ' Reading the Buttons rows here makes the grid build one row per key,
                           ' which New must not leave behind.
                           Assert.Equal(1, GridRow(form.PropertyGrid1, "Buttons").GridItems.Count)
                           form.NewToolStripMenuItem.PerformClick()
                           Assert.Equal(0, form.braneVia1.InputSystem.Buttons.Count)
                           Assert.Equal("", form.braneVia1.InputSystem.SkinName)
                           Assert.Same(form.braneVia1.InputSystem, form.PropertyGrid1.SelectedObject)
                           ' The grid shows the emptied skin, not the rows it read before.
                           Assert.Equal(0, GridRow(form.PropertyGrid1, "Buttons").GridItems.Count)
                       End Sub)
    End Sub

End Class
