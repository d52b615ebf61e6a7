' Stand-ins for two members of Mono's Windows Forms that don't do what .NET's do, which the buffer
' rows rest on: ContainerControl.Validate is not implemented (it only prints so), and
' BindingSource.AddNew leaves the position on the old row where .NET moves it to the new one.
Partial Class EasyRayMg

    ''' <summary>
    ''' Validates the child controls, so that their bindings write the text that the code put in
    ''' them into the bound rows.
    ''' </summary>
    Public Shadows Function Validate() As Boolean
        Return ValidateChildren(ValidationConstraints.None)
    End Function

    Private Sub GrayBindingSource_ListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs) Handles GrayBindingSource.ListChanged
        If e.ListChangedType = ComponentModel.ListChangedType.ItemAdded Then GrayBindingSource.Position = e.NewIndex
    End Sub
End Class
