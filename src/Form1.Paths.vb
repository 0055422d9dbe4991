' Reads several Windows environment variables once, when the class is first initialized, and keeps
' them as shared read-only path strings; later changes to the environment are not seen.
Option Explicit On
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend Shared ReadOnly homedrive As String = Environment.GetEnvironmentVariable("HOMEDRIVE")
    Friend Shared ReadOnly windir As String = Environment.GetEnvironmentVariable("windir")
    Friend Shared ReadOnly programfiles As String = Environment.GetEnvironmentVariable("ProgramFiles")
    Friend Shared ReadOnly appdata As String = Environment.GetEnvironmentVariable("APPDATA")
    ''' <summary>
    ''' Joins the drive and the drive-relative path, for example "C:" and "\Users\name" give
    ''' "C:\Users\name".
    ''' </summary>
    Friend Shared ReadOnly userfolder As String = homedrive + Environment.GetEnvironmentVariable("HOMEPATH")

End Class
