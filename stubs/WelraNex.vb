' Stand-in for the ERP's library WelraNex: its NSFile is the table class of NSNFileControl under
' another name.
Namespace WelraNex
    Public Class NSFile
        Inherits NSNFileControL.NSFile
    End Class
End Namespace
