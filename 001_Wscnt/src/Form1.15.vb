Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'オブジェクトの宣言

End Class
