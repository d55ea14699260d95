Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' The view of the screens whose code declares and uses controls that no Designer creates: every
''' control or component field of the form still Nothing is created under its field name. The
''' controls are laid out top to bottom, each after a label with its name, in a scrolling panel
''' that fills an empty form or sits under the Designer's controls. A grid view is shown by the
''' grid control declared just before it when that one was missing too, else by a grid control of
''' its own.
''' </summary>
Friend Module DeclaredControls

    Friend Sub CreateDeclaredControls(form As Form)
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        Dim flags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim fields = form.GetType().GetFields(flags).Where(Function(f) GetType(Component).IsAssignableFrom(f.FieldType) AndAlso
            Not f.FieldType.IsAbstract AndAlso Not GetType(Form).IsAssignableFrom(f.FieldType) AndAlso f.FieldType.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso f.GetValue(form) Is Nothing).
            OrderBy(Function(f) f.MetadataToken).ToList()
        Dim lastGrid As DevExpress.XtraGrid.GridControl = Nothing
        For Each field In fields
            Dim item = Activator.CreateInstance(field.FieldType)
            field.SetValue(form, item)
            If TypeOf item Is DevExpress.XtraGrid.Views.Base.BaseView Then
                If lastGrid Is Nothing OrElse lastGrid.MainView IsNot Nothing Then
                    lastGrid = New DevExpress.XtraGrid.GridControl With {.Name = field.Name & "Grid"}
                    AddNamed(panel, lastGrid, field.Name)
                End If
                DirectCast(item, DevExpress.XtraGrid.Views.Base.BaseView).GridControl = lastGrid
                lastGrid = Nothing
            ElseIf TypeOf item Is Control AndAlso Not TypeOf item Is ToolStripDropDown Then
                DirectCast(item, Control).Name = field.Name
                AddNamed(panel, DirectCast(item, Control), field.Name)
                lastGrid = TryCast(item, DevExpress.XtraGrid.GridControl)
            End If
        Next
        If panel.Controls.Count = 0 Then Return
        If form.Controls.Count = 0 Then
            panel.Dock = DockStyle.Fill
        Else
            panel.Dock = DockStyle.Bottom
            panel.Height = 180
        End If
        form.Controls.Add(panel)
    End Sub

    Private Sub AddNamed(panel As FlowLayoutPanel, box As Control, name As String)
        panel.Controls.Add(New Label With {.Text = name, .AutoSize = True})
        If TypeOf box Is DevExpress.XtraGrid.GridControl OrElse TypeOf box Is DataGridView Then box.Size = New Size(600, 150)
        panel.Controls.Add(box)
    End Sub

End Module
