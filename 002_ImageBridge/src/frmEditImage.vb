' Declares the designer side of an image editing form: the controls it hosts, declared WithEvents
' so handlers elsewhere in the partial class can bind to them, and private fields holding the
' image, its source identifiers and mouse and crop state, shared by the class's methods. Disposal
' releases the component container before the base form.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports FTPClient
Imports Microsoft.VisualBasic
Imports System.Net.Http
Imports ShipBridge
Imports ShipBridge.Extensibility
Imports System.Text.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmEditImage
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the form's non-visual components and may be Nothing, which is why Dispose checks it
    ''' first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Typed as Label despite its prefix, so it carries no checked state.
    ''' </summary>
    Friend WithEvents cbChangeFormat As Label
    Friend WithEvents rseContrast As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents rseBrightness As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents rseQuality As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents trbQuality As Telerik.WinControls.UI.RadTrackBar
    Friend WithEvents lblEstimated As Label
    Friend WithEvents lblQualityPerCent As Label
    Friend WithEvents lblQuality As Label
    Friend WithEvents rbSaveNew As RadioButton
    Friend WithEvents rbSaveOverwrite As RadioButton
    Friend WithEvents rbSaveOverwriteAlways As RadioButton
    Friend WithEvents cbMakeSquare As CheckBox
    Friend WithEvents cbMakeSquareWhite As CheckBox
    Friend WithEvents lblCustomRotate As Label
    Friend WithEvents nudCustomRotate As NumericUpDown
    Friend WithEvents rseTemper As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents btnTempReset As Button
    Friend WithEvents nudColorTemp As Telerik.WinControls.UI.RadTrackBar
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label5 As Label

    Private imgOriginal As System.Drawing.Image
    Private imgExt As String
    Private imgFilename As String
    Private urlOriginal As String
    Private source As ImageZoomSource
    Private imageId As Integer
    Private productId As String
    Private cropSelectionZoomOffset As System.Drawing.Size
    Private cropAntOffset As Integer
    Private dottedPen As System.Drawing.Pen
    Private lastMousePos As System.Drawing.Point
    Private imgMarkImageCache As System.Drawing.Image

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False, as on the finalizer path, the managed components are left
            ' untouched.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
