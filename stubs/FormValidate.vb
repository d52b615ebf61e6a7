' Stand-ins for members of Mono's Windows Forms that don't do what .NET's do. The buffer rows rest
' on three: ContainerControl.Validate is not implemented (it only prints so), BindingSource.AddNew
' leaves the position on the old row where .NET moves it to the new one, and DataGridView shows a
' committed new row twice. The tabs rest on a fourth: Mono raises a tab page's Enter again at each
' focus move inside the page. Exit rests on a fifth: Mono's Form validates every child when it
' closes and stays open if one fails, as a datalogger row's empty uSvh and mRh do; .NET's validates
' only the control that has focus.
Partial Class EasyRayMg

    ''' <summary>
    ''' Called by Mono's Form as it closes: no child is validated, so no bound text box keeps it open.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Writes the text of each bound text box into its bound row, as their validation does on .NET.
    ''' </summary>
    Public Shadows Function Validate() As Boolean
        WriteBoundText(Me)
        Return True
    End Function

    Private Sub WriteBoundText(parent As Control)
        For Each child As Control In parent.Controls
            If TypeOf child Is TextBox Then
                For Each item As Binding In child.DataBindings
                    ' Text that doesn't parse leaves the field as it is, as failed validation does.
                    Try
                        item.WriteValue()
                    Catch ex As ArgumentException
                    End Try
                Next
            End If
            WriteBoundText(child)
        Next
    End Sub

    Private Sub GrayBindingSource_ListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs) Handles GrayBindingSource.ListChanged
        If e.ListChangedType = ComponentModel.ListChangedType.ItemAdded Then
            GrayBindingSource.Position = e.NewIndex
            Dim position As Integer = e.NewIndex
            ' Mono's grid takes the second ItemAdded of the row, when it is committed, for another
            ' row; read anew from the list, it shows each row once.
            BeginInvoke(New MethodInvoker(Sub()
                                              GrayBindingSource.ResetBindings(False)
                                              GrayBindingSource.Position = position
                                          End Sub))
        End If
    End Sub
End Class

''' <summary>
''' A tab page that raises Enter, as on .NET, only when focus comes into it from outside it: on a
''' switch to its tab, or from outside the tab control.
''' </summary>
Public Class EnterFromOutsideTabPage
    Inherits TabPage

    Private hasFocus As Boolean

    Protected Overrides Sub OnEnter(e As EventArgs)
        If hasFocus Then Return
        hasFocus = True
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        hasFocus = False
        MyBase.OnLeave(e)
    End Sub
End Class
