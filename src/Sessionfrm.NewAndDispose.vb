Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose; during finalization they
        ' may already have been collected.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always frees its window handle.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region
    
    ''' <summary>
    ''' Created empty with each form instance, so every window holds its own settings document
    ''' rather than sharing one.
    ''' </summary>
    Private xmldoc As New Xml.XmlDocument
   
End Class
