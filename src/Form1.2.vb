Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Codi generat pel Disseny de Windows Forms "
    
#End Region

End Class
