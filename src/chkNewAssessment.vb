' Declares a Windows form whose controls are combo boxes, check boxes, text boxes and labels, and
' which also holds a user id, a selected index and a property id. The constructor builds the
' controls through InitializeComponent before any other code can use them. Dispose releases the
' designer's component container and then always lets the base form finish its own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class chkNewAssessment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class attach to these controls' events with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents cmbPipeSize As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWaterUsage As System.Windows.Forms.ComboBox
    Friend WithEvents chkWaterConnection As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtShopUsage As System.Windows.Forms.TextBox
    Friend WithEvents txtShopName As System.Windows.Forms.TextBox
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents txtYearlyRent As System.Windows.Forms.TextBox
    Friend WithEvents txtConstYear As System.Windows.Forms.TextBox
    Friend WithEvents chkUsagePerm As System.Windows.Forms.CheckBox
    Friend WithEvents txtToilets As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents chkChangeUsage As System.Windows.Forms.CheckBox
    Friend WithEvents chkChangeConst As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWadhiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtInternalRoad As System.Windows.Forms.TextBox
    Friend WithEvents txtMainRoad As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbPropertyType As System.Windows.Forms.ComboBox

    Public UserId As Integer
    ''' <summary>
    ''' Dim at class level makes this field Private, so only this class can read it.
    ''' </summary>
    Dim SelectedIndex As Integer
    Private _propertyId As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False (the finalizer path), managed objects are left alone. The
            ' container is Nothing when no component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
