Public Class frmAbout
    ''' <summary>
    ''' Set by the caller before ShowDialog.
    ''' </summary>
    Public strCompanyName As String
    Public strSoftwareName As String

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'SHOW THE NAMES SET BY THE CALLER
        Me.Text = "About " & strSoftwareName
        lblSoftwareName.Text = strSoftwareName
        lblCompanyName.Text = strCompanyName
    End Sub
End Class
