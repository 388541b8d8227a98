Imports System.ComponentModel
Imports System.Drawing.Design
Namespace Organizer
Public Class Customer
    Dim mpath As String

    ''' <summary>
    ''' Makes a property grid edit DMS_Path through FilteredFileNameEditor's modal button instead of
    ''' a plain text box.
    ''' </summary>
    <Editor(GetType(FilteredFileNameEditor), GetType(UITypeEditor))> _
    Public Property DMS_Path() As String
        Get
            Return mpath
        End Get
        Set(value As String)
            mpath = value
        End Set
    End Property
End Class
End Namespace
