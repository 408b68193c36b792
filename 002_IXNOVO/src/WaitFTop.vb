''' <summary>
''' The wait form of the options dialog: the same as WaitF, but kept above all other windows while
''' a vessel's database is converted.
''' </summary>
Public Class WaitFTop
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
End Class
