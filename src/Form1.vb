' Windows Forms window class: the constructor builds the controls, Dispose frees the designer's
' component container before handing off to the base form, and the fields hold the window's
' controls, timers and untyped state values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone; components stays Nothing if no component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new object to a field
    ''' moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
    Friend WithEvents Timer14 As System.Windows.Forms.Timer
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents Timer16 As System.Windows.Forms.Timer
    Friend WithEvents SoftwareSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Fields declared without As are typed Object, so all use of them is late-bound, and they are
    ''' private to this class.
    ''' </summary>
    Dim ChangeNumber
    Dim HDDActivity0
    ''' <summary>
    ''' These strings start as Nothing, not as an empty string.
    ''' </summary>
    Dim AddToList_Chk1 As String
    Dim AddToList_Chk2 As String
    Dim AddToList_Chk3 As String
    Dim ControlColor
    Dim HDDActivity7
    Dim HDDActivity6
    Dim HDDActivity5
    Dim HDDActivity4
    Dim HDDActivity3
    Dim HDDActivity2
    Dim HDDActivity1
    Dim LastWS
    Dim ShowWhereToStart
    Dim Frozen
End Class
