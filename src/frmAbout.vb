''' <summary>
''' Fills the About box labels with the assembly name, the assembly version and a fixed credit text
''' when the form loads.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbP.Text = My.Application.Info.AssemblyName
        Me.lbV.Text = My.Application.Info.Version.ToString
        Me.lbC.Text = "Alex Morgan " + ControlChars.Cr + "(2011 - 2013)"
    End Sub
End Class
