Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports CHILKATCRYPT2Lib
Imports AxCThtmlLib
Imports System.IO.File
Imports CThtmlLib
Imports System.IO.StreamReader
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
