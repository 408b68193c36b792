Public Class ctrlAutosizableTextBox
    Dim _Text As String
    Public Overrides Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            ' this raises TextChanged, which resizes the box to fit
            TEXTBODY.Text = _Text
        End Set
    End Property

    Private Sub TEXTBODY_TextChanged(sender As Object, e As EventArgs) Handles TEXTBODY.TextChanged
        With TEXTBODY
            ' the autosizing ghost label measures the text, and its height drives the box height
            lblCommentsGhost.Text = .Text
            ' keeps Text returning what was typed, not only what was set
            _Text = .Text
            .Height = lblCommentsGhost.Height + 6
            Me.Height = lblCommentsGhost.Height + 6
        End With
    End Sub

    Private Sub lblCommentsGhost_SizeChanged(sender As Object, e As EventArgs) Handles lblCommentsGhost.SizeChanged
        'whenever ghost size changes , resize visible textbox to match (if text gets bigger,textbox gets bigger
        With TEXTBODY
            .Height = lblCommentsGhost.Height + 6 'larger to prevent scrollbar
            Me.Height = lblCommentsGhost.Height + 6 'larger to prevent scrollbar
            .Width = tlpanLBL.Width
        End With
    End Sub

   
End Class
