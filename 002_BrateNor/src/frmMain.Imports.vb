Imports System.Drawing.Drawing2D, System.Drawing, System.IO, System.Math, System.Globalization, System.Windows.Forms.Application, System.Net, System.Net.IPAddress, System.Runtime.InteropServices, DrareLor, Microsoft.Win32, System.Text, System.Security.AccessControl

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
