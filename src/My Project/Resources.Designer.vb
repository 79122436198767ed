Namespace My.Resources

    ' The project's resources. The title art is missing, so dfewrw is a blank placeholder image
    ' embedded in the assembly.
    Friend Module Resources

        Friend ReadOnly Property dfewrw() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("dfewrw.png"))
            End Get
        End Property
    End Module
End Namespace
