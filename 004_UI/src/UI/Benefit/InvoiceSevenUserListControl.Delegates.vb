' Declares two private delegate signatures for the form: a parameterless one and one taking an
' exception.
Namespace UI.Benefit

    Partial Public Class InvoiceSevenUserListControl : Inherits Form : Implements IMenuClosingHandler

        Private Delegate Sub VoidDelegate()
        Private Delegate Sub ThrowExceptionsDelegate(ex As Exception)

    End Class

End Namespace
