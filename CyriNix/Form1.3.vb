Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization

Partial Public Class Form1
    Inherits Form

#Region ":: Backend ::"

#Region "Context Menu Strip"

#Region "New Tab Control"
#End Region

#End Region

#End Region

End Class
