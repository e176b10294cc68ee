' Declares the controls, reader state, field-position constants and print buffers of a Windows
' form, plus a helper that turns Base64 text into a file on disk. The constructor builds the form
' through InitializeComponent, and Dispose releases the components container before the base form
' cleans up. The WithEvents fields let event handlers attach to each control by name. The
' remaining fields are state shared across the form's members: reader handles and names, card
' text, folder paths and the text, barcode and position used while printing. writeFile is the one
' routine with logic, reporting success as 0 and any failure as -1.
Imports PellaVex.SBVC_BIOMatch
Imports System.Drawing.Imaging
Imports System.Media
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.io
Imports System.Management
Imports System.DirectoryServices
Imports System.data
Imports System.data.Sql
Imports System.data.sqlClient
Imports System.io.Ports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CheckTime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is called first so that the controls declared below exist before
    ''' anything else on the form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' Managed components are released only when disposing is True; when False, only the
            ' base class runs, and components may be Nothing if the form never finished
            ' initialising.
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
    ''' Each WithEvents field lets event handlers attach to that control with a Handles clause, and
    ''' reassigning the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents StopAuto As System.Windows.Forms.Button
    Friend WithEvents ReadAuto As System.Windows.Forms.Button
    Friend WithEvents SchoolName As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Queue As System.Windows.Forms.Button
    Friend WithEvents PrintCopy As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents schname As System.Windows.Forms.Label
    Friend WithEvents xID As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PrintText As System.Windows.Forms.CheckBox
    Friend WithEvents PrintGraphic As System.Windows.Forms.CheckBox
    Friend WithEvents EComment As System.Windows.Forms.TextBox
    Friend WithEvents Cmd1 As System.Windows.Forms.Button
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents Cmd4 As System.Windows.Forms.Button
    Friend WithEvents Cmd3 As System.Windows.Forms.Button
    Friend WithEvents Cmd6 As System.Windows.Forms.Button
    Friend WithEvents Cmd5 As System.Windows.Forms.Button
    Friend WithEvents Cmd7 As System.Windows.Forms.Button
    Friend WithEvents Cmd8 As System.Windows.Forms.Button
    Friend WithEvents ShowXXXX As System.Windows.Forms.CheckBox
    Friend WithEvents lblButton As System.Windows.Forms.Button
    Friend WithEvents BarCodeBtn As System.Windows.Forms.Button
    Friend WithEvents BarCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents BarCodeName As System.Windows.Forms.TextBox
    Friend WithEvents BarCodeRoom As System.Windows.Forms.TextBox
    Friend WithEvents BarCodeSave As System.Windows.Forms.Button
    Friend WithEvents TimeOfBarCode As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonNID As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5Loop As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents LabelXXXXX As System.Windows.Forms.Label
    Friend WithEvents CheckQuick As System.Windows.Forms.CheckBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl9 As System.Windows.Forms.Label
    Friend WithEvents lblClassRoom As System.Windows.Forms.Label
    Friend WithEvents CheckLock As System.Windows.Forms.CheckBox

#Region " Global Variable "

    Private RetValue As Int16                      'ค่าที่ส่งออกจาก function
    Private ReaderList() As String                 'เก็บชื่อเครื่องอ่าน
    Private ReaderNum As Int16                     'นับจำนวนเครื่องอ่าน
    Private CardObj As Int32                           'Object Handle อ่านจาก Device ชื่อ ReaderName
    Private ReaderNameString As String             'เก็บชื่อ Device ที่ใช้ต่อกับเครื่อง

    Dim CardNIDNum As String                       'เลขประจำตัวประชาชน
    Dim AllCardData As String                      'ข้อมูลบัตรทั้งหมด
    Dim PhotoData As String                        'ข้อมูลรูปภาพในบัตร
    Dim ReadingFg As Int32                      ' ตัวแปรเก็บสถานะการอ่านบัตร = 1 คือกำลังอ่าน
    Dim StringTime As String = ""
    ''' <summary>
    ''' The startup folder is read once, when the form instance is created, since field initialisers
    ''' run before the constructor body.
    ''' </summary>
    Dim AppPath As String = Application.StartupPath     ' ใช้เก็บไว้ใน Hardisk drive
    ''' <summary>
    ''' The photo folder is a fixed absolute path on drive C and does not depend on AppPath.
    ''' </summary>
    Dim photopath As String = "C:\PellaVex\NIDData"
    Dim NowEDBE As String = "2559"
#End Region

#Region "ตัวแปร DATA บัตร "
    ' ข้อมูลหยิบออกจากบัตร' 
    Private Const NID_CODE = 0
    ''' <summary>
    ''' The constants run without gaps from NID_CODE = 0 to Expire_Date = 21, so they name 22
    ''' consecutive positions; adding one in the middle means renumbering every constant after it.
    ''' </summary>
    Private Const Title_T = 1
    Private Const Name_T = 2
    Private Const MidName_T = 3
    Private Const Surname_T = 4
    Private Const Title_E = 5
    Private Const Name_E = 6
    Private Const MidName_E = 7
    Private Const Surname_E = 8
    Private Const Home_No = 9
    Private Const Moo = 10
    Private Const Trok = 11
    Private Const Soi = 12
    Private Const Road = 13
    Private Const Tumbon = 14
    Private Const Amphoe = 15
    Private Const Province = 16
    Private Const Gender = 17
    Private Const Birth_Date = 18
    Private Const Issue_Place = 19
    Private Const Issue_Date = 20
    Private Const Expire_Date = 21

    ''' <summary>
    ''' Both counters are Long, so repeated reads will not overflow them in practice, and they start
    ''' at 0 with each new form.
    ''' </summary>
    Private NIDnRound As Long           'จำนวนรอบในการอ่าน
    Private NIDnRead As Long                 'จำนวนรอบที่อ่านสำเร็จ

#End Region

#Region " Global Variable For SAVE Data "

    Dim DataPath As String
    Dim Inputphoto As String
    Dim filedata As String
    Dim FileName As String
#End Region

    ''' <summary>
    ''' Both buffers start empty, and CurrentChar starts at 0, so printing begins at the first
    ''' character.
    ''' </summary>
    Dim TextToPrint As String = ""      ' Data To Print A4,80 mm Printer
    Dim BarCodeToPrint As String = "" ' Data To Print Barcode
    Dim CurrentChar As Integer = 0      ' Position in TextToPrint reached by the pages printed so far

    ''' <summary>
    ''' Writes a photo, passed as Base64 text, to fileName. Returns -1 when it cannot.
    ''' </summary>
    Private Function writeFile(ByVal data As String, ByVal fileName As String) As Integer
        Try
            ' Trim strips surrounding whitespace and line breaks before decoding, because
            ' padding-free edges are needed for Base64 to parse. WriteAllBytes creates the file or
            ' overwrites an existing one, so a second call with the same name replaces the earlier
            ' photo. For example, empty data decodes to zero bytes, which writes an empty file and
            ' returns 0.
            System.IO.File.WriteAllBytes(fileName, Convert.FromBase64String(data.Trim()))
            Return 0
        Catch ex As Exception
            ' Any exception becomes -1, and the caller cannot tell the causes apart. Causes
            ' include Nothing passed as data (Trim fails), text that is not valid Base64, and a
            ' path that cannot be written.
            Return -1
        End Try
    End Function
End Class
