Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Design
Namespace Organizer
Class FilteredFileNameEditor
    Inherits UITypeEditor
    ''' <summary>
    ''' Modal style gives the property grid an ellipsis button that invokes EditValue.
    ''' </summary>
    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Dim ofd As New OpenFileDialog
    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        ' The shared ObjectForm.gs_Dialog value chooses the dialog. Only "Backup" is handled; any
        ' other value reaches the base editor, which returns the value unchanged.
        Select Case ObjectForm.gs_Dialog
            Case "Backup"
                Using FolderDialog As New FolderBrowserDialog
                If Not value Is Nothing Then
                    FolderDialog.SelectedPath = value.ToString()
                End If
                FolderDialog.ShowDialog()
                ' The dialog result is not read, so on cancel SelectedPath keeps its preset value
                ' and that value is returned again.
                If FolderDialog.SelectedPath <> "" Then
                    Return FolderDialog.SelectedPath
                End If
                End Using

        End Select

        Return MyBase.EditValue(context, provider, value)
    End Function

End Class
End Namespace
