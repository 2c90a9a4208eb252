' Holds the form's list state in fixed-size arrays and collections, builds its controls in the
' constructor, and releases its components when disposed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim _fileList As New Collection
    ''' <summary>
    ''' VB array bounds give the upper index, so each (1000) array has 1001 slots, indices 0 to
    ''' 1000, and star(1) has two.
    ''' </summary>
    Public szink(1000) As String
    Public szinkprogram(1000) As String
    Public star(1) As String
    Dim vege(1000) As String
    Public balot(100) As String
    Public jobbot(100) As String
    Public elemek(1000) As String
    ''' <summary>
    ''' Boolean arrays start with every element False.
    ''' </summary>
    Public elemekch(1000) As Boolean
    Public FileItems(1000) As String
    Public fich(1000) As Boolean
    Public PathItems(1000) As String
    Public pich(1000) As Boolean

    Public feladatok(1000) As String
    Public feladatoknev(1000) As String
    Dim mithajt(100) As String
    Friend PendingItems As New System.Collections.ObjectModel.Collection(Of String)

    Public autle(1000) As String
    Public autlehely(1000) As String
    Public autlech(1000) As Boolean
    Dim Letoltott(1000) As Boolean

    Dim FolderListOne As New Collection
    Dim FolderListTwo As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base dispose run even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
