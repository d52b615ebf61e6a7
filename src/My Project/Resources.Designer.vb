Namespace My.Resources

    ''' <summary>
    ''' The program's images, embedded in the assembly as files.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Friend ReadOnly Property guardian_ray_minigeiger_con_pancakeV1() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("guardian_ray_minigeiger_con_pancakeV1.png"))
            End Get
        End Property
    End Module
End Namespace
