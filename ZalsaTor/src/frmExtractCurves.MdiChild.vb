Partial Friend Class frmExtractCurves

    ''' <summary>
    ''' Load makes the window a child of the main window. Under Mono a window that becomes a child
    ''' after it was made as a top-level one keeps a paint message that fails once it is closed,
    ''' and that failure ends the program; so it becomes the child here, before it is made.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If value AndAlso MdiParent Is Nothing Then MdiParent = My.Forms.MDIForm1
        MyBase.SetVisibleCore(value)
    End Sub

End Class
