Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Both lists are created after InitializeComponent, so they exist before any control event
        ' can fire. Each form instance starts with its own empty lists.
        DomainIDList = New Collection()
        UserIDList = New Collection()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, i.e. on an explicit Dispose
        ' call. On the finalizer path (False) they may already be finalized and must not be
        ' touched.
        If disposing Then
            ' The designer creates components only when the form holds container-owned components,
            ' so it can be Nothing here.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the base form always gets to
        ' release its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
