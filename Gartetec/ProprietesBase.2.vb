Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

End Class
