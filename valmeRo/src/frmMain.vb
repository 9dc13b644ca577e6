''' <summary>
''' The skin editor: the canvas draws the skin and picks its keys, the grid edits the skin, the
''' key picked or the application properties.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Shown in the grid by Application properties.
    ''' </summary>
    Private m_AppProperties As New CButtonProperties

    ''' <summary>
    ''' On load the grid starts on the skin, matching what the canvas's deselect handler shows, so
    ''' edits made before any key is picked go to the skin.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        PropertyGrid1.SelectedObject = braneVia1.InputSystem
    End Sub

    ''' <summary>
    ''' Drops the canvas's selection, shows the skin in the grid and repaints.
    ''' </summary>
    Private Sub ShowSkin()
        braneVia1.ClearSelection()
        PropertyGrid1.SelectedObject = braneVia1.InputSystem
        ' New and Open change InputSystem in place, so the grid may already hold that same object;
        ' Refresh rereads its values so the grid does not show stale ones.
        PropertyGrid1.Refresh()
        braneVia1.Invalidate()
    End Sub

    Private Sub braneVia1_ItemSelected(ByVal Item As Object) Handles braneVia1.ItemSelected
        ' The grid edits whatever object the canvas reports directly, so changes land on that key
        ' without copying back.
        PropertyGrid1.SelectedObject = Item
    End Sub

    Private Sub braneVia1_ItemDeselected(ByVal Item As Object) Handles braneVia1.ItemDeselected
        PropertyGrid1.SelectedObject = braneVia1.InputSystem
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Grid edits change objects the canvas draws, so any value change triggers a repaint.
        braneVia1.Invalidate()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripMenuItem.Click
        ' Reset clears the skin in place; ShowSkin then drops any canvas selection that could
        ' still point at a key from before.
        braneVia1.InputSystem.Reset()
        ShowSkin()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripMenuItem.Click
        Using dlg As New OpenFileDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                ' The whole file is read at once and nothing here catches a read or FromArray
                ' error; ShowSkin runs only when loading returns normally.
                braneVia1.InputSystem.FromArray(IO.File.ReadAllBytes(dlg.FileName))
                ShowSkin()
            End If
        End Using
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click
        Using dlg As New SaveFileDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                ' No file name is kept, so every Save asks for one again.
                IO.File.WriteAllBytes(dlg.FileName, braneVia1.InputSystem.ToArray)
            End If
        End Using
    End Sub

    Private Sub SaveAsBitmapToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsBitmapToolStripMenuItem.Click
        Using dlg As New SaveFileDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                braneVia1.SaveAsBitmap(dlg.FileName)
            End If
        End Using
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AddKeyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddKeyToolStripMenuItem.Click
        ' The new key is shown in the grid without going through the canvas's selection, so the
        ' canvas selection is left as it was.
        Dim key As New InputButton
        braneVia1.InputSystem.Buttons.Add(key)
        PropertyGrid1.SelectedObject = key
        braneVia1.Invalidate()
    End Sub

    ''' <summary>
    ''' Removes the key shown in the grid; does nothing while the grid shows anything else.
    ''' </summary>
    Private Sub RemoveKeyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveKeyToolStripMenuItem.Click
        If TypeOf PropertyGrid1.SelectedObject Is InputButton Then
            ' ShowSkin runs after the removal so the canvas drops a selection that may still refer
            ' to the removed key.
            braneVia1.InputSystem.Buttons.Remove(PropertyGrid1.SelectedObject)
            ShowSkin()
        End If
    End Sub

    Private Sub ApplicationPropertiesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplicationPropertiesToolStripMenuItem.Click
        ' The same m_AppProperties object is shown each time, so values edited in it last while
        ' this form lives.
        PropertyGrid1.SelectedObject = m_AppProperties
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' frmAbout is used as the form's default instance, shown modally with this form as owner.
        frmAbout.ShowDialog(Me)
    End Sub

End Class
