Namespace My
    ''' <summary>
    ''' Starts the explorer on the default instance of frm1Explore, which the other forms reach by
    ''' its name.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ExploreGPIB32.frm1Explore
        End Sub
    End Class
End Namespace
