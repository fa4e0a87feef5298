' Declares the designer-side fields of a settings form: its Windows Forms controls (tab page,
' labels, check boxes, buttons, text boxes, vertical scroll bars, combo boxes, group boxes,
' checked list boxes), five public fonts, and private arrays of colors and integers. The
' DesignerGenerated attribute marks the class as maintained by the forms designer, so the control
' declarations are normally regenerated by it rather than edited by hand. Dispose releases the
' components container first and then hands off to the base Form.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GraphLainArrSet
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so other code in the same assembly can reach it
    ''' and handlers in this class can attach through Handles clauses; renaming a field breaks any
    ''' Handles clause that names it.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkbGridAxXOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkbGridAxYOn As System.Windows.Forms.CheckBox
    Friend WithEvents btAxYGridLineColor As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tbAxXGridLineWeight As System.Windows.Forms.TextBox
    Friend WithEvents btAxXGridLineColor As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents vsbAxXGridLineWeight As System.Windows.Forms.VScrollBar
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents tbAxYGridLineWeight As System.Windows.Forms.TextBox
    Friend WithEvents vsbAxYGridLineWeight As System.Windows.Forms.VScrollBar
    Friend WithEvents btGraphColor As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents vsbGraphLineWeight As System.Windows.Forms.VScrollBar
    Friend WithEvents cbGraphLineType As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents tbGraphWeight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPointWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbPointType As System.Windows.Forms.ComboBox
    Friend WithEvents vsbGraphPointWeight As System.Windows.Forms.VScrollBar
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btPointColor As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cbAxYLineType As System.Windows.Forms.ComboBox
    Friend WithEvents cbAxXLineType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btBackColor As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' These fonts are public fields with no initializer, so they start as Nothing and any code
    ''' holding the form can read or replace them directly.
    ''' </summary>
    Public AxisXFont As Font
    Public AxisYFont As Font
    Public AxisXNameFont As Font
    Public AxisYNameFont As Font
    Public GraphNameFont As Font
    ''' <summary>
    ''' Arrays declared without bounds are Nothing until allocated, so code must size them, for
    ''' example with ReDim, before indexing.
    ''' </summary>
    Private GLC() As Color          'Массив цветов линий графика
    Private GPC() As Color          'Массив цветов точек графика
    Private GLT() As Integer        'Массив типов линий графика
    Private GLW() As Integer        'Массив веса линий графика
    Private GPW() As Integer        'Массив веса точек графика

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form disposal still runs even if disposing the container
        ' throws.
        Try
            ' disposing is False when the call comes from the finalizer, and then managed
            ' components must not be touched; the Nothing check covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets Form apply the same managed-versus-finalizer rule to its
            ' own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
