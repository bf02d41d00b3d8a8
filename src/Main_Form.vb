' Main_Form is the application's main window: it keeps a project's identity, method choice, input
' grids and result labels in controls, and keeps working values in form-level fields that persist
' between events. The constructor builds the controls. Load then fills the dataset's two tables
' through their table adapters, stamps DL with the current time and records the window size. After
' that, Resize holds the window at the recorded size. clear_data puts every input, grid and result
' label back to an empty project, muting the Prid handler while the ID list is reset.
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates the controls assigned to the
    ''' WithEvents fields below; Load and clear_data would meet Nothing without it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not from a
            ' finalizer; components is Nothing when the designer added no non-control components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses; Friend lets other code
    ''' in the same assembly reach them.
    ''' </summary>
    Friend WithEvents New_Button As System.Windows.Forms.Button
    Friend WithEvents Open_Button As System.Windows.Forms.Button
    Friend WithEvents Save_Button As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Prid's SelectedIndexChanged handler is detached and re-attached inside clear_data, so any
    ''' new code that resets this list should follow the same pattern.
    ''' </summary>
    Friend WithEvents Prid As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Prdesc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Methods As System.Windows.Forms.ComboBox
    Friend WithEvents Method_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Hlp As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents NLines As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RgT As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Calculate_Button_1 As System.Windows.Forms.Button
    Friend WithEvents optionL As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Method_2 As System.Windows.Forms.GroupBox
    Friend WithEvents FY As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SR As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LDGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LDGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Calculate_Button_2 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Hlp1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The binding sources and table adapters below connect the grids to Grid_Current_DataDataSet,
    ''' whose IGDATA_Main and IGDATA tables Load fills.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Grid_Current_DataDataSet As WindowsApplication1.Grid_Current_DataDataSet
    Friend WithEvents IGDATATableAdapter As WindowsApplication1.Grid_Current_DataDataSetTableAdapters.IGDATATableAdapter
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents IGDATA_MainTableAdapter As WindowsApplication1.Grid_Current_DataDataSetTableAdapters.IGDATA_MainTableAdapter
    Friend WithEvents Delete_Button As System.Windows.Forms.Button
    Friend WithEvents GCTBC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Check_Errors_Button As System.Windows.Forms.Button
    Friend WithEvents GB6 As System.Windows.Forms.GroupBox
    Friend WithEvents GB5 As System.Windows.Forms.GroupBox
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DL receives the time stamp written in Load.
    ''' </summary>
    Friend WithEvents DL As System.Windows.Forms.Label
    Friend WithEvents GBInput As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Show_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The RS and GC result labels are emptied by clear_data, so a new project never shows figures
    ''' left over from the previous one.
    ''' </summary>
    Friend WithEvents RS3 As System.Windows.Forms.Label
    Friend WithEvents RS2 As System.Windows.Forms.Label
    Friend WithEvents RS1 As System.Windows.Forms.Label
    Friend WithEvents LRS3 As System.Windows.Forms.Label
    Friend WithEvents LRS2 As System.Windows.Forms.Label
    Friend WithEvents LRS1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Column fields are the columns of the grids declared above.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GCR As System.Windows.Forms.Label
    Friend WithEvents GCI As System.Windows.Forms.Label
    Friend WithEvents GCM As System.Windows.Forms.Label
    Friend WithEvents GCPA As System.Windows.Forms.Label
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Help_Button As System.Windows.Forms.Button
    Friend WithEvents Print_Button_1 As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Print_Button_2 As System.Windows.Forms.Button
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn

    'Variable initialisation /allocatation
    Dim recs As Integer    'stores # rows of the conductor grid (LDGV2) of a loaded project
    Dim wire_row As Integer      'next row of the conductor grid (LDGV2) that a loaded project fills
    '------------Form stored variables----
    Dim confirmation As String
    Dim chk As Integer
    Dim ok As Integer
    Dim NOL As Integer
    Dim NOLPE As Integer
    Dim nphw As Integer
    Dim nsw As Integer
    Dim R As Single
    Dim f As Single
    Dim De As Single
    Dim FIrr As Double
    Dim FIri As Double
    Dim FIer As Double
    Dim FIei As Double
    Dim Igr As Double
    Dim Igi As Double
    Dim Rg As Single
    ''' <summary>
    ''' VB array bounds are upper bounds, so a (5) declaration here holds six elements, indexed 0 to
    ''' 5, and a (5, 5) declaration holds 6 by 6 = 36 elements.
    ''' </summary>
    Dim Zgr(5) As Single
    Dim Zgi(5) As Single
    Dim Zsr(5) As Single
    Dim Zsi(5) As Single
    Dim Zgmr(5) As Single
    Dim Zgmi(5) As Single
    Dim Zer(5) As Single
    Dim Zei(5) As Single
    Dim Zmr(5) As Single
    Dim Zmi(5) As Single
    Dim Irr(5) As Single
    Dim Iri(5) As Single
    Dim Ier(5) As Single
    Dim Iei(5) As Single
    Dim Br(5) As Single
    Dim Bi(5) As Single
    Dim Ar(5, 5) As Single
    Dim Ai(5, 5) As Single
    Dim A(5, 5) As Single
    Dim B(5) As Single
    Dim X(5) As Single
    Dim Xph(5) As Single
    Dim Zph(5) As Single
    Dim Xew(5) As Single
    Dim Zew(5) As Single
    Dim Rc(5) As Single
    Dim GMR(5) As Single
    Dim Ls(5) As Single
    Dim Rt(5) As Single
    Dim GMD(5) As Single
    ''' <summary>
    ''' ssp and sse each hold six strings that stay Nothing until assigned.
    ''' </summary>
    Dim ssp(5) As String
    Dim sse(5) As String
    Dim gms As Double
    Dim distew As Double
    Dim gmrew As Double
    Dim rekm As Double
    Dim tfr As Double
    Dim spanl As Double
    Dim Irp As Double
    Dim Iip As Double
    Dim database_path As String   'the database that the reports read
    Dim myQuery As String   ' the report selection formula
    ''' <summary>
    ''' ds starts as its own new dataset instance, created with the form; Load fills the
    ''' Grid_Current_DataDataSet field, not this one.
    ''' </summary>
    Dim ds As New WindowsApplication1.Grid_Current_DataDataSet
    ''' <summary>
    ''' crTable is a Crystal Reports engine Table, which is why the CrystalDecisions namespace is
    ''' imported.
    ''' </summary>
    Dim crTable As Table
    ''' <summary>
    ''' designed_size is Size.Empty (0 by 0) until Load records it. Resize tests IsEmpty so that
    ''' resizes raised while the controls are built do not snap the form to zero size.
    ''' </summary>
    Dim designed_size As Size

    ''' <summary>
    ''' Handles MyBase.Load, so this runs once, after the constructor and before the form is first
    ''' shown.
    ''' </summary>
    Private Sub Main_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Saved projects are read from the database, so Open lists those of earlier sessions.
        Me.IGDATA_MainTableAdapter.Fill(Me.Grid_Current_DataDataSet.IGDATA_Main)
        ' IGDATA_Main is filled before IGDATA. Fill adds the database rows to the tables already
        ' bound through the binding sources, so the grids and lists see them without any extra
        ' refresh.
        Me.IGDATATableAdapter.Fill(Me.Grid_Current_DataDataSet.IGDATA)
        ' The format gives a two-digit day, the abbreviated month name, the four-digit year and a
        ' 12-hour clock with an AM/PM marker (tt).
        DL.Text = Format(Now, "dd-MMM-yyyy hh:mm:ss tt")
        ' The size is captured here, after layout, so everything Resize enforces is the size the
        ' form had when it first loaded.
        designed_size = Me.Size
    End Sub

    ''' <summary>
    ''' Setting Size inside Resize raises Resize only when the size actually changes. For example, a
    ''' user drag from the recorded size to a larger one is set back once, and the second pass
    ''' assigns the same size, so the handler cannot loop.
    ''' </summary>
    Private Sub Main_Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Once the form is laid out, every resize snaps the window back to that size, so its size
        ' stays fixed.
        If Not designed_size.IsEmpty Then Me.Size = designed_size
    End Sub

    ''' <summary>
    ''' Clears the form back to a new project. The ID list is emptied with its handler detached, so
    ''' Prid_SelectedIndexChanged does not run for an ID that is not saved.
    ''' </summary>
    Private Sub clear_data()
        RemoveHandler Prid.SelectedIndexChanged, AddressOf Prid_SelectedIndexChanged
        ' Text is cleared as well as the selection, so an ID typed but not picked from the list is
        ' also removed.
        Prid.SelectedIndex = -1
        Prid.Text = ""
        ' Each RemoveHandler/AddHandler pair leaves the subscription count as it was, so
        ' Prid_SelectedIndexChanged runs again for later selections once the reset is done.
        AddHandler Prid.SelectedIndexChanged, AddressOf Prid_SelectedIndexChanged
        Prdesc.Text = ""
        ' Unlike Prid, the other lists keep their handlers during the reset, so any
        ' SelectedIndexChanged handling they have will see index -1.
        Methods.SelectedIndex = -1
        RgT.Text = ""
        FY.Text = ""
        SR.Text = ""
        NLines.SelectedIndex = -1
        ' Setting RowCount to 0 removes every row; it works only while a grid has no DataSource,
        ' because a bound DataGridView rejects RowCount changes with InvalidOperationException.
        DGV.RowCount = 0
        LDGV1.RowCount = 0
        ' The conductor grid is emptied, but recs and wire_row keep their values; the code that
        ' loads a project must set them again before filling this grid.
        LDGV2.RowCount = 0
        Show_DGV.RowCount = 0
        ' The result labels are blanked last, so after a reset no calculated figure from the
        ' previous project stays on screen.
        GCR.Text = ""
        GCI.Text = ""
        GCM.Text = ""
        GCPA.Text = ""
        RS1.Text = ""
        RS2.Text = ""
        RS3.Text = ""
    End Sub


End Class
