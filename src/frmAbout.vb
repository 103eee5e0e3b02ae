''' <summary>
''' Shows the program version from frmTextGrid's ProgramVersion and closes when OK is clicked.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & frmTextGrid.ProgramVersion
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
