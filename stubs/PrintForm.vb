' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm (PowerPacks can't be had here):
' only the members that the form designer sets. Nothing in the program prints through it.
Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Global.System.ComponentModel.Component

        Public Sub New(container As Global.System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property DocumentName As String
        Public Property Form As Global.System.Windows.Forms.Form
        Public Property PrintAction As Global.System.Drawing.Printing.PrintAction
        Public Property PrinterSettings As Global.System.Drawing.Printing.PrinterSettings
        Public Property PrintFileName As String
    End Class

End Namespace
