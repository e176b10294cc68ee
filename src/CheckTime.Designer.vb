Partial Class CheckTime
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LabelLoop As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckTime))
        Me.lblCase = New System.Windows.Forms.Label()
        Me.CheckSaveData = New System.Windows.Forms.CheckBox()
        Me.lblBanner = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdCheckIn = New System.Windows.Forms.Button()
        Me.CmdTable1 = New System.Windows.Forms.Button()
        Me.Cmd9 = New System.Windows.Forms.Button()
        Me.CmdDirector4 = New System.Windows.Forms.Button()
        Me.CmdDirector3 = New System.Windows.Forms.Button()
        Me.CmdDirector2 = New System.Windows.Forms.Button()
        Me.CmdDirector1 = New System.Windows.Forms.Button()
        Me.CmdIN = New System.Windows.Forms.Button()
        Me.CmdOut = New System.Windows.Forms.Button()
        Me.lblCounter = New System.Windows.Forms.Label()
        Me.PrintQueue = New System.Windows.Forms.CheckBox()
        Me.lblreader = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TimerScroll = New System.Windows.Forms.HScrollBar()
        Me.iPlace = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.xDate = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TProvince = New System.Windows.Forms.TextBox()
        Me.TTumbol = New System.Windows.Forms.TextBox()
        Me.TSoi = New System.Windows.Forms.TextBox()
        Me.TMoo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.readCard_Click = New System.Windows.Forms.Button()
        Me.TComment = New System.Windows.Forms.TextBox()
        Me.iDate = New System.Windows.Forms.TextBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TBirthday = New System.Windows.Forms.TextBox()
        Me.TimeOfDay = New System.Windows.Forms.Timer(Me.components)
        Me.TAmphur = New System.Windows.Forms.TextBox()
        Me.TStreet = New System.Windows.Forms.TextBox()
        Me.TTrok = New System.Windows.Forms.TextBox()
        Me.TimerOfTime = New System.Windows.Forms.Timer(Me.components)
        Me.THOME_NO = New System.Windows.Forms.TextBox()
        Me.TSex = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelData = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.LblTimer = New System.Windows.Forms.Label()
        Me.LabelPath = New System.Windows.Forms.Label()
        Me.ELastName = New System.Windows.Forms.TextBox()
        Me.EFirstName = New System.Windows.Forms.TextBox()
        Me.EPrefix = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TLastName = New System.Windows.Forms.TextBox()
        Me.TFirstName = New System.Windows.Forms.TextBox()
        Me.TPrefix = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.mIND = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TimeOfRead = New System.Windows.Forms.Timer(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DLXInfo = New System.Windows.Forms.Label()
        Me.DLLInfo = New System.Windows.Forms.Label()
        Me.PhotoDisplay = New System.Windows.Forms.CheckBox()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.getReadCard = New System.Windows.Forms.Button()
        Me.mCbxReaderList = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.SXDate = New System.Windows.Forms.TextBox()
        Me.SIDate = New System.Windows.Forms.TextBox()
        Me.SGender = New System.Windows.Forms.TextBox()
        Me.SBDate = New System.Windows.Forms.TextBox()
        Me.SIPlace = New System.Windows.Forms.TextBox()
        Me.SAddress = New System.Windows.Forms.TextBox()
        Me.SEName = New System.Windows.Forms.TextBox()
        Me.STName = New System.Windows.Forms.TextBox()
        Me.SNID = New System.Windows.Forms.TextBox()
        Me.CmdLate = New System.Windows.Forms.Button()
        Me.CmdDirector9 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ReadPict = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CmdTable2 = New System.Windows.Forms.Button()
        Me.StopAuto = New System.Windows.Forms.Button()
        Me.ReadAuto = New System.Windows.Forms.Button()
        Me.SchoolName = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Queue = New System.Windows.Forms.Button()
        Me.PrintCopy = New System.Windows.Forms.CheckBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.schname = New System.Windows.Forms.Label()
        Me.xID = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PrintText = New System.Windows.Forms.CheckBox()
        Me.PrintGraphic = New System.Windows.Forms.CheckBox()
        Me.EComment = New System.Windows.Forms.TextBox()
        Me.Cmd1 = New System.Windows.Forms.Button()
        Me.Cmd2 = New System.Windows.Forms.Button()
        Me.Cmd4 = New System.Windows.Forms.Button()
        Me.Cmd3 = New System.Windows.Forms.Button()
        Me.Cmd6 = New System.Windows.Forms.Button()
        Me.Cmd5 = New System.Windows.Forms.Button()
        Me.Cmd7 = New System.Windows.Forms.Button()
        Me.Cmd8 = New System.Windows.Forms.Button()
        Me.ShowXXXX = New System.Windows.Forms.CheckBox()
        Me.lblButton = New System.Windows.Forms.Button()
        Me.BarCodeBox = New System.Windows.Forms.TextBox()
        Me.BarCodeName = New System.Windows.Forms.TextBox()
        Me.BarCodeRoom = New System.Windows.Forms.TextBox()
        Me.BarCodeSave = New System.Windows.Forms.Button()
        Me.TimeOfBarCode = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblClassRoom = New System.Windows.Forms.Label()
        Me.LabelXXXXX = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5Loop = New System.Windows.Forms.Label()
        Me.ButtonNID = New System.Windows.Forms.Button()
        Me.SPhoto1 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckLock = New System.Windows.Forms.CheckBox()
        Me.CheckQuick = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SPhoto2 = New System.Windows.Forms.PictureBox()
        Me.BarCodeBtn = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl8 = New System.Windows.Forms.Label()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl9 = New System.Windows.Forms.Label()
        LabelLoop = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.SPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        'LabelLoop
        LabelLoop.Font = New System.Drawing.Font("Tahoma", 10.0!)
        LabelLoop.Location = New System.Drawing.Point(4, 251)
        LabelLoop.Name = "LabelLoop"
        LabelLoop.Size = New System.Drawing.Size(71, 23)
        LabelLoop.TabIndex = 242
        LabelLoop.Text = "Loop(s)"
        LabelLoop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LabelLoop.Visible = False
        'lblCase
        Me.lblCase.BackColor = System.Drawing.Color.Transparent
        Me.lblCase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCase.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblCase.ForeColor = System.Drawing.Color.Red
        Me.lblCase.Location = New System.Drawing.Point(1182, 317)
        Me.lblCase.Name = "lblCase"
        Me.lblCase.Size = New System.Drawing.Size(160, 34)
        Me.lblCase.TabIndex = 236
        Me.lblCase.Text = "0"
        Me.lblCase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'CheckSaveData
        Me.CheckSaveData.AutoSize = True
        Me.CheckSaveData.Checked = True
        Me.CheckSaveData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckSaveData.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckSaveData.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.CheckSaveData.Location = New System.Drawing.Point(202, 16)
        Me.CheckSaveData.Name = "CheckSaveData"
        Me.CheckSaveData.Size = New System.Drawing.Size(100, Expire_Date)
        Me.CheckSaveData.TabIndex = 235
        Me.CheckSaveData.Text = "จัดเก็บข้อมูล"
        Me.CheckSaveData.UseVisualStyleBackColor = True
        'lblBanner
        Me.lblBanner.BackColor = System.Drawing.Color.Red
        Me.lblBanner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBanner.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBanner.ForeColor = System.Drawing.Color.Yellow
        Me.lblBanner.Location = New System.Drawing.Point(1242, 408)
        Me.lblBanner.Name = "lblBanner"
        Me.lblBanner.Size = New System.Drawing.Size(38, 26)
        Me.lblBanner.TabIndex = 234
        Me.lblBanner.Text = "เปิดเครื่องอ่าน"
        Me.lblBanner.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBanner.Visible = False
        'CmdExit
        Me.CmdExit.BackColor = System.Drawing.Color.Red
        Me.CmdExit.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.Location = New System.Drawing.Point(1171, 653)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(160, 60)
        Me.CmdExit.TabIndex = 233
        Me.CmdExit.Text = "ปิด"
        Me.CmdExit.UseVisualStyleBackColor = False
        'CmdCheckIn
        Me.CmdCheckIn.Enabled = False
        Me.CmdCheckIn.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdCheckIn.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.CmdCheckIn.Location = New System.Drawing.Point(1118, 57)
        Me.CmdCheckIn.Name = "CmdCheckIn"
        Me.CmdCheckIn.Size = New System.Drawing.Size(48, 37)
        Me.CmdCheckIn.TabIndex = 232
        Me.CmdCheckIn.Text = "CheckIn"
        Me.CmdCheckIn.UseVisualStyleBackColor = True
        Me.CmdCheckIn.Visible = False
        'CmdTable1
        Me.CmdTable1.BackColor = System.Drawing.Color.MediumOrchid
        Me.CmdTable1.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.CmdTable1.Location = New System.Drawing.Point(961, 653)
        Me.CmdTable1.Name = "CmdTable1"
        Me.CmdTable1.Size = New System.Drawing.Size(100, 60)
        Me.CmdTable1.TabIndex = 231
        Me.CmdTable1.Text = "ระเบียน 1"
        Me.CmdTable1.UseVisualStyleBackColor = False
        'Cmd9
        Me.Cmd9.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Cmd9.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.Cmd9.ForeColor = System.Drawing.Color.White
        Me.Cmd9.Location = New System.Drawing.Point(820, 653)
        Me.Cmd9.Name = "Cmd9"
        Me.Cmd9.Size = New System.Drawing.Size(100, 60)
        Me.Cmd9.TabIndex = 230
        Me.Cmd9.Text = "ภารกิจ9"
        Me.Cmd9.UseVisualStyleBackColor = False
        'CmdDirector4
        Me.CmdDirector4.BackColor = System.Drawing.Color.Purple
        Me.CmdDirector4.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdDirector4.ForeColor = System.Drawing.Color.White
        Me.CmdDirector4.Location = New System.Drawing.Point(818, 301)
        Me.CmdDirector4.Name = "CmdDirector4"
        Me.CmdDirector4.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.CmdDirector4.TabIndex = 229
        Me.CmdDirector4.Text = "ธุรการ"
        Me.CmdDirector4.UseVisualStyleBackColor = False
        Me.CmdDirector4.Visible = False
        'CmdDirector3
        Me.CmdDirector3.BackColor = System.Drawing.Color.Purple
        Me.CmdDirector3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdDirector3.ForeColor = System.Drawing.Color.White
        Me.CmdDirector3.Location = New System.Drawing.Point(836, 301)
        Me.CmdDirector3.Name = "CmdDirector3"
        Me.CmdDirector3.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.CmdDirector3.TabIndex = 228
        Me.CmdDirector3.Text = "ปกครอง"
        Me.CmdDirector3.UseVisualStyleBackColor = False
        Me.CmdDirector3.Visible = False
        'CmdDirector2
        Me.CmdDirector2.BackColor = System.Drawing.Color.Purple
        Me.CmdDirector2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdDirector2.ForeColor = System.Drawing.Color.White
        Me.CmdDirector2.Location = New System.Drawing.Point(854, 301)
        Me.CmdDirector2.Name = "CmdDirector2"
        Me.CmdDirector2.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.CmdDirector2.TabIndex = 227
        Me.CmdDirector2.Text = "วิชาการ"
        Me.CmdDirector2.UseVisualStyleBackColor = False
        Me.CmdDirector2.Visible = False
        'CmdDirector1
        Me.CmdDirector1.BackColor = System.Drawing.Color.Purple
        Me.CmdDirector1.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdDirector1.ForeColor = System.Drawing.Color.White
        Me.CmdDirector1.Location = New System.Drawing.Point(871, 301)
        Me.CmdDirector1.Name = "CmdDirector1"
        Me.CmdDirector1.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.CmdDirector1.TabIndex = 226
        Me.CmdDirector1.Text = "ผู้อำนวยการ"
        Me.CmdDirector1.UseVisualStyleBackColor = False
        Me.CmdDirector1.Visible = False
        'CmdIN
        Me.CmdIN.BackColor = System.Drawing.Color.DarkTurquoise
        Me.CmdIN.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdIN.ForeColor = System.Drawing.Color.Black
        Me.CmdIN.Location = New System.Drawing.Point(Trok, 416)
        Me.CmdIN.Name = "CmdIN"
        Me.CmdIN.Size = New System.Drawing.Size(102, 60)
        Me.CmdIN.TabIndex = 225
        Me.CmdIN.Text = "เข้า"
        Me.CmdIN.UseVisualStyleBackColor = False
        'CmdOut
        Me.CmdOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdOut.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdOut.ForeColor = System.Drawing.Color.Black
        Me.CmdOut.Location = New System.Drawing.Point(216, 416)
        Me.CmdOut.Name = "CmdOut"
        Me.CmdOut.Size = New System.Drawing.Size(102, 60)
        Me.CmdOut.TabIndex = 224
        Me.CmdOut.Text = "ออก"
        Me.CmdOut.UseVisualStyleBackColor = False
        'lblCounter
        Me.lblCounter.BackColor = System.Drawing.Color.DeepPink
        Me.lblCounter.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblCounter.ForeColor = System.Drawing.Color.White
        Me.lblCounter.Location = New System.Drawing.Point(188, 372)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(127, 40)
        Me.lblCounter.TabIndex = 222
        Me.lblCounter.Text = "0"
        'PrintQueue
        Me.PrintQueue.AutoSize = True
        Me.PrintQueue.Checked = True
        Me.PrintQueue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintQueue.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PrintQueue.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.PrintQueue.Location = New System.Drawing.Point(Trok, 37)
        Me.PrintQueue.Name = "PrintQueue"
        Me.PrintQueue.Size = New System.Drawing.Size(95, Expire_Date)
        Me.PrintQueue.TabIndex = 218
        Me.PrintQueue.Text = "พิมพ์บัตรคิว"
        Me.PrintQueue.UseVisualStyleBackColor = True
        'lblreader
        Me.lblreader.BackColor = System.Drawing.Color.Transparent
        Me.lblreader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblreader.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblreader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblreader.Location = New System.Drawing.Point(1016, 317)
        Me.lblreader.Name = "lblreader"
        Me.lblreader.Size = New System.Drawing.Size(160, 34)
        Me.lblreader.TabIndex = 217
        Me.lblreader.Text = "?"
        Me.lblreader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.DeepPink
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(Amphoe, 372)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(127, 40)
        Me.Label22.TabIndex = 216
        Me.Label22.Text = "QUEUE"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'TimerScroll
        Me.TimerScroll.Location = New System.Drawing.Point(84, 321)
        Me.TimerScroll.Name = "TimerScroll"
        Me.TimerScroll.Size = New System.Drawing.Size(182, 23)
        Me.TimerScroll.TabIndex = 214
        'iPlace
        Me.iPlace.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.iPlace.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.iPlace.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.iPlace.ForeColor = System.Drawing.Color.Red
        Me.iPlace.Location = New System.Drawing.Point(483, 633)
        Me.iPlace.Name = "iPlace"
        Me.iPlace.Size = New System.Drawing.Size(319, Road)
        Me.iPlace.TabIndex = 213
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Green
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(413, 633)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, Road)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "ที่ออกบัตร"
        'xDate
        Me.xDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.xDate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.xDate.ForeColor = System.Drawing.Color.Red
        Me.xDate.Location = New System.Drawing.Point(87, 633)
        Me.xDate.Name = "xDate"
        Me.xDate.Size = New System.Drawing.Size(92, Road)
        Me.xDate.TabIndex = 211
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Green
        Me.Label21.Location = New System.Drawing.Point(4, 633)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, Road)
        Me.Label21.TabIndex = 210
        Me.Label21.Text = "บัตรหมดอายุ"
        'TProvince
        Me.TProvince.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TProvince.Location = New System.Drawing.Point(112, 425)
        Me.TProvince.Name = "TProvince"
        Me.TProvince.Size = New System.Drawing.Size(207, 27)
        Me.TProvince.TabIndex = 209
        'TTumbol
        Me.TTumbol.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTumbol.Location = New System.Drawing.Point(112, 369)
        Me.TTumbol.Name = "TTumbol"
        Me.TTumbol.Size = New System.Drawing.Size(207, 27)
        Me.TTumbol.TabIndex = 208
        'TSoi
        Me.TSoi.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSoi.Location = New System.Drawing.Point(112, 313)
        Me.TSoi.Name = "TSoi"
        Me.TSoi.Size = New System.Drawing.Size(207, 27)
        Me.TSoi.TabIndex = 207
        'TMoo
        Me.TMoo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TMoo.Location = New System.Drawing.Point(112, 285)
        Me.TMoo.Name = "TMoo"
        Me.TMoo.Size = New System.Drawing.Size(142, 27)
        Me.TMoo.TabIndex = 206
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(Moo, 425)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, Issue_Place)
        Me.Label19.TabIndex = 205
        Me.Label19.Text = "จังหวัด"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(Moo, 369)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, Issue_Place)
        Me.Label20.TabIndex = 204
        Me.Label20.Text = "ตำบล"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(Moo, 313)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, Issue_Place)
        Me.Label25.TabIndex = 203
        Me.Label25.Text = "ซอย"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(Moo, 285)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, Issue_Place)
        Me.Label26.TabIndex = 202
        Me.Label26.Text = "หมู่ที่"
        'readCard_Click
        Me.readCard_Click.BackColor = System.Drawing.Color.DarkGreen
        Me.readCard_Click.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.readCard_Click.ForeColor = System.Drawing.Color.White
        Me.readCard_Click.Location = New System.Drawing.Point(Issue_Place, 377)
        Me.readCard_Click.Margin = New System.Windows.Forms.Padding(2)
        Me.readCard_Click.Name = "readCard_Click"
        Me.readCard_Click.Size = New System.Drawing.Size(299, 91)
        Me.readCard_Click.TabIndex = 152
        Me.readCard_Click.Text = "อ่านบัตรประชาชน"
        Me.readCard_Click.UseCompatibleTextRendering = True
        Me.readCard_Click.UseVisualStyleBackColor = False
        'TComment
        Me.TComment.BackColor = System.Drawing.Color.Yellow
        Me.TComment.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.TComment.ForeColor = System.Drawing.Color.Black
        Me.TComment.Location = New System.Drawing.Point(339, 553)
        Me.TComment.Name = "TComment"
        Me.TComment.Size = New System.Drawing.Size(671, 40)
        Me.TComment.TabIndex = 201
        Me.TComment.Text = "ทำอะไร"
        'iDate
        Me.iDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.iDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.iDate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.iDate.ForeColor = System.Drawing.Color.Red
        Me.iDate.Location = New System.Drawing.Point(282, 633)
        Me.iDate.Name = "iDate"
        Me.iDate.Size = New System.Drawing.Size(99, Road)
        Me.iDate.TabIndex = 200
        'lblComment
        Me.lblComment.BackColor = System.Drawing.Color.Red
        Me.lblComment.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.lblComment.ForeColor = System.Drawing.Color.Yellow
        Me.lblComment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblComment.Location = New System.Drawing.Point(4, 553)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(329, 39)
        Me.lblComment.TabIndex = 199
        Me.lblComment.Text = "ภารกิจ"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Green
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(208, 633)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, Road)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "วันออกบัตร"
        'TBirthday
        Me.TBirthday.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TBirthday.Location = New System.Drawing.Point(112, 229)
        Me.TBirthday.Name = "TBirthday"
        Me.TBirthday.Size = New System.Drawing.Size(142, 27)
        Me.TBirthday.TabIndex = 196
        'TimeOfDay
        Me.TimeOfDay.Enabled = True
        Me.TimeOfDay.Interval = 60000
        'TAmphur
        Me.TAmphur.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TAmphur.Location = New System.Drawing.Point(112, 397)
        Me.TAmphur.Name = "TAmphur"
        Me.TAmphur.Size = New System.Drawing.Size(207, 27)
        Me.TAmphur.TabIndex = 195
        'TStreet
        Me.TStreet.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TStreet.Location = New System.Drawing.Point(112, 341)
        Me.TStreet.Name = "TStreet"
        Me.TStreet.Size = New System.Drawing.Size(207, 27)
        Me.TStreet.TabIndex = 194
        'TTrok
        Me.TTrok.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTrok.Location = New System.Drawing.Point(281, 286)
        Me.TTrok.Name = "TTrok"
        Me.TTrok.Size = New System.Drawing.Size(38, 27)
        Me.TTrok.TabIndex = 193
        Me.TTrok.Visible = False
        'TimerOfTime
        Me.TimerOfTime.Enabled = True
        Me.TimerOfTime.Interval = 1000
        'THOME_NO
        Me.THOME_NO.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.THOME_NO.Location = New System.Drawing.Point(112, 257)
        Me.THOME_NO.Name = "THOME_NO"
        Me.THOME_NO.Size = New System.Drawing.Size(142, 27)
        Me.THOME_NO.TabIndex = 192
        'TSex
        Me.TSex.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSex.Location = New System.Drawing.Point(112, 201)
        Me.TSex.Name = "TSex"
        Me.TSex.Size = New System.Drawing.Size(142, 27)
        Me.TSex.TabIndex = 191
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(Moo, 397)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, Issue_Place)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "อำเภอ"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(Moo, 341)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, Issue_Place)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "ถนน"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(106, 327)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, Issue_Place)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "ตรอก"
        Me.Label3.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(Moo, 257)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, Issue_Place)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "บ้านเลขที่"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(Moo, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, Issue_Place)
        Me.Label8.TabIndex = 186
        Me.Label8.Text = "เพศ"
        'LabelData
        Me.LabelData.AutoSize = True
        Me.LabelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelData.ForeColor = System.Drawing.Color.Indigo
        Me.LabelData.Location = New System.Drawing.Point(396, 713)
        Me.LabelData.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(56, Road)
        Me.LabelData.TabIndex = 185
        Me.LabelData.Text = "LabelData"
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Purple
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(676, Soi)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(333, 27)
        Me.Label11.TabIndex = 184
        Me.Label11.Text = "WeSchool Project 2559"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LblDate
        Me.LblDate.AutoSize = True
        Me.LblDate.BackColor = System.Drawing.Color.Purple
        Me.LblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDate.Font = New System.Drawing.Font("Tahoma", 24.0!)
        Me.LblDate.ForeColor = System.Drawing.Color.White
        Me.LblDate.Location = New System.Drawing.Point(1163, 6)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(179, 41)
        Me.LblDate.TabIndex = 182
        Me.LblDate.Text = "00/00/0000"
        Me.LblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LblTimer
        Me.LblTimer.AutoSize = True
        Me.LblTimer.BackColor = System.Drawing.Color.Purple
        Me.LblTimer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTimer.Font = New System.Drawing.Font("Tahoma", 24.0!)
        Me.LblTimer.ForeColor = System.Drawing.Color.White
        Me.LblTimer.Location = New System.Drawing.Point(1014, 6)
        Me.LblTimer.Name = "LblTimer"
        Me.LblTimer.Size = New System.Drawing.Size(143, 41)
        Me.LblTimer.TabIndex = 181
        Me.LblTimer.Text = "00:00:00"
        'LabelPath
        Me.LabelPath.AutoSize = True
        Me.LabelPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelPath.ForeColor = System.Drawing.Color.Indigo
        Me.LabelPath.Location = New System.Drawing.Point(4, 713)
        Me.LabelPath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelPath.Name = "LabelPath"
        Me.LabelPath.Size = New System.Drawing.Size(55, Road)
        Me.LabelPath.TabIndex = 180
        Me.LabelPath.Text = "LabelPath"
        'ELastName
        Me.ELastName.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ELastName.Location = New System.Drawing.Point(246, 173)
        Me.ELastName.Name = "ELastName"
        Me.ELastName.Size = New System.Drawing.Size(72, 27)
        Me.ELastName.TabIndex = 179
        'EFirstName
        Me.EFirstName.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.EFirstName.Location = New System.Drawing.Point(164, 173)
        Me.EFirstName.Name = "EFirstName"
        Me.EFirstName.Size = New System.Drawing.Size(81, 27)
        Me.EFirstName.TabIndex = 178
        'EPrefix
        Me.EPrefix.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.EPrefix.Location = New System.Drawing.Point(112, 173)
        Me.EPrefix.Name = "EPrefix"
        Me.EPrefix.Size = New System.Drawing.Size(51, 27)
        Me.EPrefix.TabIndex = 177
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(9, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, Issue_Place)
        Me.Label7.TabIndex = 176
        Me.Label7.Text = "EnglishName"
        'TLastName
        Me.TLastName.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLastName.Location = New System.Drawing.Point(112, 145)
        Me.TLastName.Name = "TLastName"
        Me.TLastName.Size = New System.Drawing.Size(207, 27)
        Me.TLastName.TabIndex = 175
        'TFirstName
        Me.TFirstName.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFirstName.Location = New System.Drawing.Point(112, 117)
        Me.TFirstName.Name = "TFirstName"
        Me.TFirstName.Size = New System.Drawing.Size(207, 27)
        Me.TFirstName.TabIndex = 174
        'TPrefix
        Me.TPrefix.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrefix.Location = New System.Drawing.Point(112, 89)
        Me.TPrefix.Name = "TPrefix"
        Me.TPrefix.Size = New System.Drawing.Size(142, 27)
        Me.TPrefix.TabIndex = 173
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(Moo, 145)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, Issue_Place)
        Me.Label13.TabIndex = 172
        Me.Label13.Text = "นามสกุล"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(Moo, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, Issue_Place)
        Me.Label14.TabIndex = 171
        Me.Label14.Text = "ชื่อตัว"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(Moo, 89)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, Issue_Place)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "คำนำหน้า"
        'mIND
        Me.mIND.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.mIND.Location = New System.Drawing.Point(112, 61)
        Me.mIND.Name = "mIND"
        Me.mIND.Size = New System.Drawing.Size(142, 27)
        Me.mIND.TabIndex = 169
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(Moo, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, Issue_Place)
        Me.Label16.TabIndex = 168
        Me.Label16.Text = "เลขประชาชน"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(593, 624)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(117, 16)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "www.rd-comp.com"
        Me.Label10.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(593, 608)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(193, 16)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "R&&D Computer System Co.,Ltd."
        Me.Label9.Visible = False
        'DLXInfo
        Me.DLXInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DLXInfo.AutoSize = True
        Me.DLXInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DLXInfo.Location = New System.Drawing.Point(566, 642)
        Me.DLXInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DLXInfo.MaximumSize = New System.Drawing.Size(500, 0)
        Me.DLXInfo.Name = "DLXInfo"
        Me.DLXInfo.Size = New System.Drawing.Size(46, Road)
        Me.DLXInfo.TabIndex = 165
        Me.DLXInfo.Text = "DLXInfo"
        Me.DLXInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DLXInfo.Visible = False
        'DLLInfo
        Me.DLLInfo.AutoSize = True
        Me.DLLInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DLLInfo.Location = New System.Drawing.Point(564, 629)
        Me.DLLInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DLLInfo.Name = "DLLInfo"
        Me.DLLInfo.Size = New System.Drawing.Size(45, Road)
        Me.DLLInfo.TabIndex = 164
        Me.DLLInfo.Text = "DLLInfo"
        Me.DLLInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DLLInfo.Visible = False
        'PhotoDisplay
        Me.PhotoDisplay.AutoSize = True
        Me.PhotoDisplay.Checked = True
        Me.PhotoDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PhotoDisplay.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PhotoDisplay.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.PhotoDisplay.Location = New System.Drawing.Point(Trok, 16)
        Me.PhotoDisplay.Margin = New System.Windows.Forms.Padding(2)
        Me.PhotoDisplay.Name = "PhotoDisplay"
        Me.PhotoDisplay.Size = New System.Drawing.Size(75, Expire_Date)
        Me.PhotoDisplay.TabIndex = 163
        Me.PhotoDisplay.Text = "แสดงรูป"
        Me.PhotoDisplay.UseVisualStyleBackColor = True
        'LabelStatus
        Me.LabelStatus.BackColor = System.Drawing.Color.MediumVioletRed
        Me.LabelStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelStatus.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LabelStatus.ForeColor = System.Drawing.Color.White
        Me.LabelStatus.Location = New System.Drawing.Point(4, 606)
        Me.LabelStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(668, 40)
        Me.LabelStatus.TabIndex = 151
        Me.LabelStatus.Text = "Status"
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'getReadCard
        Me.getReadCard.BackColor = System.Drawing.Color.DeepPink
        Me.getReadCard.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.getReadCard.ForeColor = System.Drawing.Color.White
        Me.getReadCard.Location = New System.Drawing.Point(275, 57)
        Me.getReadCard.Margin = New System.Windows.Forms.Padding(2)
        Me.getReadCard.Name = "getReadCard"
        Me.getReadCard.Size = New System.Drawing.Size(48, 24)
        Me.getReadCard.TabIndex = 150
        Me.getReadCard.Text = "เปิด"
        Me.getReadCard.UseVisualStyleBackColor = False
        'mCbxReaderList
        Me.mCbxReaderList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mCbxReaderList.ForeColor = System.Drawing.Color.Tomato
        Me.mCbxReaderList.FormattingEnabled = True
        Me.mCbxReaderList.Location = New System.Drawing.Point(Trok, 58)
        Me.mCbxReaderList.Margin = New System.Windows.Forms.Padding(2)
        Me.mCbxReaderList.Name = "mCbxReaderList"
        Me.mCbxReaderList.Size = New System.Drawing.Size(260, Expire_Date)
        Me.mCbxReaderList.TabIndex = 149
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(Moo, 229)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(33, Issue_Place)
        Me.Label24.TabIndex = 197
        Me.Label24.Text = "เกิด"
        'LabelTitle
        Me.LabelTitle.BackColor = System.Drawing.Color.Purple
        Me.LabelTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitle.ForeColor = System.Drawing.Color.White
        Me.LabelTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelTitle.Location = New System.Drawing.Point(3, 6)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(1007, 41)
        Me.LabelTitle.TabIndex = 183
        Me.LabelTitle.Text = "WeSchool CheckTime Service"
        'SXDate
        Me.SXDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SXDate.Location = New System.Drawing.Point(896, Trok)
        Me.SXDate.Margin = New System.Windows.Forms.Padding(2)
        Me.SXDate.Name = "SXDate"
        Me.SXDate.Size = New System.Drawing.Size(26, 26)
        Me.SXDate.TabIndex = 161
        Me.SXDate.Visible = False
        'SIDate
        Me.SIDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SIDate.Location = New System.Drawing.Point(806, Trok)
        Me.SIDate.Margin = New System.Windows.Forms.Padding(2)
        Me.SIDate.Name = "SIDate"
        Me.SIDate.Size = New System.Drawing.Size(26, 26)
        Me.SIDate.TabIndex = 160
        Me.SIDate.Visible = False
        'SGender
        Me.SGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SGender.Location = New System.Drawing.Point(866, Trok)
        Me.SGender.Margin = New System.Windows.Forms.Padding(2)
        Me.SGender.Name = "SGender"
        Me.SGender.Size = New System.Drawing.Size(26, 26)
        Me.SGender.TabIndex = 159
        Me.SGender.Visible = False
        'SBDate
        Me.SBDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SBDate.Location = New System.Drawing.Point(776, Trok)
        Me.SBDate.Margin = New System.Windows.Forms.Padding(2)
        Me.SBDate.Name = "SBDate"
        Me.SBDate.Size = New System.Drawing.Size(26, 26)
        Me.SBDate.TabIndex = 158
        Me.SBDate.Visible = False
        'SIPlace
        Me.SIPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SIPlace.Location = New System.Drawing.Point(836, Trok)
        Me.SIPlace.Margin = New System.Windows.Forms.Padding(2)
        Me.SIPlace.Name = "SIPlace"
        Me.SIPlace.Size = New System.Drawing.Size(26, 26)
        Me.SIPlace.TabIndex = 157
        Me.SIPlace.Visible = False
        'SAddress
        Me.SAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SAddress.Location = New System.Drawing.Point(746, Trok)
        Me.SAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.SAddress.Multiline = True
        Me.SAddress.Name = "SAddress"
        Me.SAddress.Size = New System.Drawing.Size(26, 26)
        Me.SAddress.TabIndex = 156
        Me.SAddress.Visible = False
        'SEName
        Me.SEName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SEName.Location = New System.Drawing.Point(716, Trok)
        Me.SEName.Margin = New System.Windows.Forms.Padding(2)
        Me.SEName.Name = "SEName"
        Me.SEName.Size = New System.Drawing.Size(26, 26)
        Me.SEName.TabIndex = 155
        Me.SEName.Visible = False
        'STName
        Me.STName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.STName.Location = New System.Drawing.Point(686, Trok)
        Me.STName.Margin = New System.Windows.Forms.Padding(2)
        Me.STName.Name = "STName"
        Me.STName.Size = New System.Drawing.Size(26, 26)
        Me.STName.TabIndex = 154
        Me.STName.Visible = False
        'SNID
        Me.SNID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.SNID.Location = New System.Drawing.Point(656, Trok)
        Me.SNID.Margin = New System.Windows.Forms.Padding(2)
        Me.SNID.Name = "SNID"
        Me.SNID.Size = New System.Drawing.Size(26, 26)
        Me.SNID.TabIndex = 153
        Me.SNID.Visible = False
        'CmdLate
        Me.CmdLate.BackColor = System.Drawing.Color.Orange
        Me.CmdLate.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdLate.ForeColor = System.Drawing.Color.Black
        Me.CmdLate.Location = New System.Drawing.Point(114, 416)
        Me.CmdLate.Name = "CmdLate"
        Me.CmdLate.Size = New System.Drawing.Size(102, 60)
        Me.CmdLate.TabIndex = 223
        Me.CmdLate.Text = "สาย"
        Me.CmdLate.UseVisualStyleBackColor = False
        'CmdDirector9
        Me.CmdDirector9.BackColor = System.Drawing.Color.Purple
        Me.CmdDirector9.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CmdDirector9.ForeColor = System.Drawing.Color.White
        Me.CmdDirector9.Location = New System.Drawing.Point(889, 301)
        Me.CmdDirector9.Name = "CmdDirector9"
        Me.CmdDirector9.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.CmdDirector9.TabIndex = 237
        Me.CmdDirector9.Text = "ติดต่อฝ่าย >"
        Me.CmdDirector9.UseVisualStyleBackColor = False
        Me.CmdDirector9.Visible = False
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(682, 606)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(657, 40)
        Me.Label23.TabIndex = 238
        Me.Label23.Text = "Develope by Jane Sample WeSchool Team Starter Kit Code from R&&D"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(1239, 713)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, Road)
        Me.Label27.TabIndex = 239
        Me.Label27.Text = "VB2010-01/09/16"
        'ReadPict
        Me.ReadPict.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReadPict.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ReadPict.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ReadPict.Location = New System.Drawing.Point(1118, 107)
        Me.ReadPict.Name = "ReadPict"
        Me.ReadPict.Size = New System.Drawing.Size(48, 37)
        Me.ReadPict.TabIndex = 240
        Me.ReadPict.Text = "Test"
        Me.ReadPict.UseVisualStyleBackColor = False
        Me.ReadPict.Visible = False
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(764, 713)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, Road)
        Me.Label28.TabIndex = 241
        Me.Label28.Text = "Label28"
        Me.Label28.Visible = False
        'CmdTable2
        Me.CmdTable2.BackColor = System.Drawing.Color.Violet
        Me.CmdTable2.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.CmdTable2.Location = New System.Drawing.Point(1066, 653)
        Me.CmdTable2.Name = "CmdTable2"
        Me.CmdTable2.Size = New System.Drawing.Size(100, 60)
        Me.CmdTable2.TabIndex = 244
        Me.CmdTable2.Text = "ระเบียน 2"
        Me.CmdTable2.UseVisualStyleBackColor = False
        'StopAuto
        Me.StopAuto.Location = New System.Drawing.Point(265, 319)
        Me.StopAuto.Name = "StopAuto"
        Me.StopAuto.Size = New System.Drawing.Size(38, 27)
        Me.StopAuto.TabIndex = 245
        Me.StopAuto.Text = "Stop"
        Me.StopAuto.UseVisualStyleBackColor = True
        'ReadAuto
        Me.ReadAuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReadAuto.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ReadAuto.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ReadAuto.Location = New System.Drawing.Point(1116, 236)
        Me.ReadAuto.Name = "ReadAuto"
        Me.ReadAuto.Size = New System.Drawing.Size(48, 37)
        Me.ReadAuto.TabIndex = 246
        Me.ReadAuto.Text = "0"
        Me.ReadAuto.UseVisualStyleBackColor = False
        Me.ReadAuto.Visible = False
        'SchoolName
        Me.SchoolName.BackColor = System.Drawing.Color.DarkSlateGray
        Me.SchoolName.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchoolName.ForeColor = System.Drawing.Color.White
        Me.SchoolName.Location = New System.Drawing.Point(Tumbon, Soi)
        Me.SchoolName.Name = "SchoolName"
        Me.SchoolName.Size = New System.Drawing.Size(303, 43)
        Me.SchoolName.TabIndex = 247
        Me.SchoolName.Text = "We School"
        Me.SchoolName.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Location = New System.Drawing.Point(1120, 158)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 37)
        Me.Button2.TabIndex = 250
        Me.Button2.Text = "Test"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        'Queue
        Me.Queue.BackColor = System.Drawing.Color.DeepPink
        Me.Queue.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Queue.ForeColor = System.Drawing.Color.White
        Me.Queue.Location = New System.Drawing.Point(142, 367)
        Me.Queue.Name = "Queue"
        Me.Queue.Size = New System.Drawing.Size(46, 50)
        Me.Queue.TabIndex = 251
        Me.Queue.Text = "Q"
        Me.Queue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Queue.UseVisualStyleBackColor = False
        'PrintCopy
        Me.PrintCopy.AutoSize = True
        Me.PrintCopy.Checked = True
        Me.PrintCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintCopy.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PrintCopy.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.PrintCopy.Location = New System.Drawing.Point(121, 37)
        Me.PrintCopy.Name = "PrintCopy"
        Me.PrintCopy.Size = New System.Drawing.Size(61, Expire_Date)
        Me.PrintCopy.TabIndex = 252
        Me.PrintCopy.Text = "กอปปี้"
        Me.PrintCopy.UseVisualStyleBackColor = True
        'PrintDialog1
        Me.PrintDialog1.UseEXDialog = True
        'schname
        Me.schname.AutoSize = True
        Me.schname.Location = New System.Drawing.Point(4, 620)
        Me.schname.Name = "schname"
        Me.schname.Size = New System.Drawing.Size(41, Road)
        Me.schname.TabIndex = 253
        Me.schname.Text = "นิรนาม"
        Me.schname.Visible = False
        'xID
        Me.xID.AutoSize = True
        Me.xID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.xID.ForeColor = System.Drawing.Color.White
        Me.xID.Location = New System.Drawing.Point(Road, 458)
        Me.xID.Name = "xID"
        Me.xID.Size = New System.Drawing.Size(Tumbon, Amphoe)
        Me.xID.TabIndex = 254
        Me.xID.Text = "?"
        'Button3
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(258, 375)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 255
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        'PrintText
        Me.PrintText.AutoSize = True
        Me.PrintText.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PrintText.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.PrintText.Location = New System.Drawing.Point(252, Gender)
        Me.PrintText.Name = "PrintText"
        Me.PrintText.Size = New System.Drawing.Size(60, Expire_Date)
        Me.PrintText.TabIndex = 257
        Me.PrintText.Text = "เท็กซ์"
        Me.PrintText.UseVisualStyleBackColor = True
        Me.PrintText.Visible = False
        'PrintGraphic
        Me.PrintGraphic.AutoSize = True
        Me.PrintGraphic.Checked = True
        Me.PrintGraphic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintGraphic.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.PrintGraphic.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.PrintGraphic.Location = New System.Drawing.Point(202, 37)
        Me.PrintGraphic.Name = "PrintGraphic"
        Me.PrintGraphic.Size = New System.Drawing.Size(105, Expire_Date)
        Me.PrintGraphic.TabIndex = 256
        Me.PrintGraphic.Text = "พิมพ์กราฟฟิค"
        Me.PrintGraphic.UseVisualStyleBackColor = True
        'EComment
        Me.EComment.BackColor = System.Drawing.Color.Red
        Me.EComment.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.EComment.ForeColor = System.Drawing.Color.Yellow
        Me.EComment.Location = New System.Drawing.Point(1016, 553)
        Me.EComment.Name = "EComment"
        Me.EComment.Size = New System.Drawing.Size(326, 40)
        Me.EComment.TabIndex = 258
        Me.EComment.Text = "What"
        'Cmd1
        Me.Cmd1.BackColor = System.Drawing.Color.DarkRed
        Me.Cmd1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd1.ForeColor = System.Drawing.Color.White
        Me.Cmd1.Location = New System.Drawing.Point(4, 653)
        Me.Cmd1.Name = "Cmd1"
        Me.Cmd1.Size = New System.Drawing.Size(100, 60)
        Me.Cmd1.TabIndex = 259
        Me.Cmd1.Text = "ภารกิจ1"
        Me.Cmd1.UseVisualStyleBackColor = False
        'Cmd2
        Me.Cmd2.BackColor = System.Drawing.Color.Firebrick
        Me.Cmd2.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd2.ForeColor = System.Drawing.Color.White
        Me.Cmd2.Location = New System.Drawing.Point(103, 653)
        Me.Cmd2.Name = "Cmd2"
        Me.Cmd2.Size = New System.Drawing.Size(100, 60)
        Me.Cmd2.TabIndex = 260
        Me.Cmd2.Text = "ภารกิจ2"
        Me.Cmd2.UseVisualStyleBackColor = False
        'Cmd4
        Me.Cmd4.BackColor = System.Drawing.Color.Tomato
        Me.Cmd4.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd4.ForeColor = System.Drawing.Color.White
        Me.Cmd4.Location = New System.Drawing.Point(308, 653)
        Me.Cmd4.Name = "Cmd4"
        Me.Cmd4.Size = New System.Drawing.Size(100, 60)
        Me.Cmd4.TabIndex = 262
        Me.Cmd4.Text = "ภารกิจ4"
        Me.Cmd4.UseVisualStyleBackColor = False
        'Cmd3
        Me.Cmd3.BackColor = System.Drawing.Color.IndianRed
        Me.Cmd3.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.Cmd3.ForeColor = System.Drawing.Color.White
        Me.Cmd3.Location = New System.Drawing.Point(209, 653)
        Me.Cmd3.Name = "Cmd3"
        Me.Cmd3.Size = New System.Drawing.Size(100, 60)
        Me.Cmd3.TabIndex = 261
        Me.Cmd3.Text = "ภารกิจ3"
        Me.Cmd3.UseVisualStyleBackColor = False
        'Cmd6
        Me.Cmd6.BackColor = System.Drawing.Color.ForestGreen
        Me.Cmd6.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd6.ForeColor = System.Drawing.Color.White
        Me.Cmd6.Location = New System.Drawing.Point(514, 653)
        Me.Cmd6.Name = "Cmd6"
        Me.Cmd6.Size = New System.Drawing.Size(100, 60)
        Me.Cmd6.TabIndex = 264
        Me.Cmd6.Text = "ภารกิจ6"
        Me.Cmd6.UseVisualStyleBackColor = False
        'Cmd5
        Me.Cmd5.BackColor = System.Drawing.Color.DarkGreen
        Me.Cmd5.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd5.ForeColor = System.Drawing.Color.White
        Me.Cmd5.Location = New System.Drawing.Point(415, 653)
        Me.Cmd5.Name = "Cmd5"
        Me.Cmd5.Size = New System.Drawing.Size(100, 60)
        Me.Cmd5.TabIndex = 263
        Me.Cmd5.Text = "ภารกิจ5"
        Me.Cmd5.UseVisualStyleBackColor = False
        'Cmd7
        Me.Cmd7.BackColor = System.Drawing.Color.LimeGreen
        Me.Cmd7.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd7.ForeColor = System.Drawing.Color.White
        Me.Cmd7.Location = New System.Drawing.Point(613, 653)
        Me.Cmd7.Name = "Cmd7"
        Me.Cmd7.Size = New System.Drawing.Size(100, 60)
        Me.Cmd7.TabIndex = 265
        Me.Cmd7.Text = "ภารกิจ7"
        Me.Cmd7.UseVisualStyleBackColor = False
        'Cmd8
        Me.Cmd8.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Cmd8.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Cmd8.ForeColor = System.Drawing.Color.White
        Me.Cmd8.Location = New System.Drawing.Point(721, 653)
        Me.Cmd8.Name = "Cmd8"
        Me.Cmd8.Size = New System.Drawing.Size(100, 60)
        Me.Cmd8.TabIndex = 266
        Me.Cmd8.Text = "ภารกิจ8"
        Me.Cmd8.UseVisualStyleBackColor = False
        'ShowXXXX
        Me.ShowXXXX.AutoSize = True
        Me.ShowXXXX.Checked = True
        Me.ShowXXXX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowXXXX.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ShowXXXX.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.ShowXXXX.Location = New System.Drawing.Point(121, 16)
        Me.ShowXXXX.Margin = New System.Windows.Forms.Padding(2)
        Me.ShowXXXX.Name = "ShowXXXX"
        Me.ShowXXXX.Size = New System.Drawing.Size(59, Expire_Date)
        Me.ShowXXXX.TabIndex = 267
        Me.ShowXXXX.Text = "XXXX"
        Me.ShowXXXX.UseVisualStyleBackColor = True
        'lblButton
        Me.lblButton.BackColor = System.Drawing.Color.Red
        Me.lblButton.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lblButton.ForeColor = System.Drawing.Color.Yellow
        Me.lblButton.Location = New System.Drawing.Point(1016, 590)
        Me.lblButton.Name = "lblButton"
        Me.lblButton.Size = New System.Drawing.Size(326, 34)
        Me.lblButton.TabIndex = 268
        Me.lblButton.Text = "เปิดเครื่องอ่าน"
        Me.lblButton.UseVisualStyleBackColor = False
        Me.lblButton.Visible = False
        'BarCodeBox
        Me.BarCodeBox.BackColor = System.Drawing.Color.HotPink
        Me.BarCodeBox.Enabled = False
        Me.BarCodeBox.Font = New System.Drawing.Font("Tahoma", 40.0!)
        Me.BarCodeBox.ForeColor = System.Drawing.Color.Black
        Me.BarCodeBox.Location = New System.Drawing.Point(147, 299)
        Me.BarCodeBox.Name = "BarCodeBox"
        Me.BarCodeBox.Size = New System.Drawing.Size(168, 72)
        Me.BarCodeBox.TabIndex = 270
        Me.BarCodeBox.Text = "XXXXX"
        'BarCodeName
        Me.BarCodeName.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BarCodeName.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.BarCodeName.ForeColor = System.Drawing.Color.Black
        Me.BarCodeName.Location = New System.Drawing.Point(Soi, 208)
        Me.BarCodeName.Name = "BarCodeName"
        Me.BarCodeName.Size = New System.Drawing.Size(191, 40)
        Me.BarCodeName.TabIndex = 271
        Me.BarCodeName.Visible = False
        'BarCodeRoom
        Me.BarCodeRoom.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BarCodeRoom.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.BarCodeRoom.ForeColor = System.Drawing.Color.Black
        Me.BarCodeRoom.Location = New System.Drawing.Point(217, 208)
        Me.BarCodeRoom.Name = "BarCodeRoom"
        Me.BarCodeRoom.Size = New System.Drawing.Size(88, 40)
        Me.BarCodeRoom.TabIndex = 272
        Me.BarCodeRoom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BarCodeRoom.Visible = False
        'BarCodeSave
        Me.BarCodeSave.BackColor = System.Drawing.Color.MediumVioletRed
        Me.BarCodeSave.Font = New System.Drawing.Font("Tahoma", 24.0!)
        Me.BarCodeSave.ForeColor = System.Drawing.Color.White
        Me.BarCodeSave.Location = New System.Drawing.Point(Birth_Date, 377)
        Me.BarCodeSave.Name = "BarCodeSave"
        Me.BarCodeSave.Size = New System.Drawing.Size(299, 91)
        Me.BarCodeSave.TabIndex = 273
        Me.BarCodeSave.Text = "บันทึกบัตรบาร์โคด"
        Me.BarCodeSave.UseVisualStyleBackColor = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.SeaGreen
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.AxShockwaveFlash1)
        Me.GroupBox1.Controls.Add(Me.CmdIN)
        Me.GroupBox1.Controls.Add(Me.CmdOut)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.lblCounter)
        Me.GroupBox1.Controls.Add(Me.Queue)
        Me.GroupBox1.Controls.Add(Me.SchoolName)
        Me.GroupBox1.Controls.Add(Me.CmdLate)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 481)
        Me.GroupBox1.TabIndex = 274
        Me.GroupBox1.TabStop = False
        'AxShockwaveFlash1
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(Amphoe, 63)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(300, 300)
        Me.AxShockwaveFlash1.TabIndex = 243
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Gold
        Me.GroupBox2.Controls.Add(Me.lblClassRoom)
        Me.GroupBox2.Controls.Add(Me.LabelXXXXX)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.mIND)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TPrefix)
        Me.GroupBox2.Controls.Add(Me.TFirstName)
        Me.GroupBox2.Controls.Add(Me.TLastName)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.EPrefix)
        Me.GroupBox2.Controls.Add(Me.EFirstName)
        Me.GroupBox2.Controls.Add(Me.ELastName)
        Me.GroupBox2.Controls.Add(Me.TSex)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.THOME_NO)
        Me.GroupBox2.Controls.Add(Me.TBirthday)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.xID)
        Me.GroupBox2.Controls.Add(Me.TMoo)
        Me.GroupBox2.Controls.Add(Me.TSoi)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TStreet)
        Me.GroupBox2.Controls.Add(Me.TAmphur)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TTumbol)
        Me.GroupBox2.Controls.Add(Me.TProvince)
        Me.GroupBox2.Controls.Add(Me.TTrok)
        Me.GroupBox2.Location = New System.Drawing.Point(680, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 482)
        Me.GroupBox2.TabIndex = 275
        Me.GroupBox2.TabStop = False
        'lblClassRoom
        Me.lblClassRoom.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblClassRoom.ForeColor = System.Drawing.Color.White
        Me.lblClassRoom.Location = New System.Drawing.Point(112, 453)
        Me.lblClassRoom.Name = "lblClassRoom"
        Me.lblClassRoom.Size = New System.Drawing.Size(99, 24)
        Me.lblClassRoom.TabIndex = 255
        Me.lblClassRoom.Text = "X/X"
        Me.lblClassRoom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LabelXXXXX
        Me.LabelXXXXX.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelXXXXX.Location = New System.Drawing.Point(246, 459)
        Me.LabelXXXXX.Name = "LabelXXXXX"
        Me.LabelXXXXX.Size = New System.Drawing.Size(83, Issue_Place)
        Me.LabelXXXXX.TabIndex = 250
        Me.LabelXXXXX.Text = "XXXXX"
        Me.LabelXXXXX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelXXXXX.Visible = False
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(Tumbon, Soi)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(303, 43)
        Me.Button1.TabIndex = 249
        Me.Button1.Text = "ข้อมูลรายบุคคล"
        Me.Button1.UseVisualStyleBackColor = False
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox3.Controls.Add(Me.Label5Loop)
        Me.GroupBox3.Controls.Add(Me.ButtonNID)
        Me.GroupBox3.Controls.Add(Me.readCard_Click)
        Me.GroupBox3.Controls.Add(Me.SPhoto1)
        Me.GroupBox3.Controls.Add(Me.TimerScroll)
        Me.GroupBox3.Controls.Add(Me.StopAuto)
        Me.GroupBox3.Controls.Add(LabelLoop)
        Me.GroupBox3.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox3.Location = New System.Drawing.Point(343, 55)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 481)
        Me.GroupBox3.TabIndex = 275
        Me.GroupBox3.TabStop = False
        'Label5Loop
        Me.Label5Loop.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label5Loop.ForeColor = System.Drawing.Color.White
        Me.Label5Loop.Location = New System.Drawing.Point(Soi, 324)
        Me.Label5Loop.Name = "Label5Loop"
        Me.Label5Loop.Size = New System.Drawing.Size(69, Issue_Place)
        Me.Label5Loop.TabIndex = 249
        Me.Label5Loop.Text = "Loop(s)"
        Me.Label5Loop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ButtonNID
        Me.ButtonNID.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonNID.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNID.ForeColor = System.Drawing.Color.White
        Me.ButtonNID.Location = New System.Drawing.Point(Moo, Soi)
        Me.ButtonNID.Name = "ButtonNID"
        Me.ButtonNID.Size = New System.Drawing.Size(303, 43)
        Me.ButtonNID.TabIndex = 248
        Me.ButtonNID.Text = "รายการข้อมูลจากบัตรประชาชน"
        Me.ButtonNID.UseVisualStyleBackColor = False
        'SPhoto1
        Me.SPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPhoto1.Location = New System.Drawing.Point(84, 81)
        Me.SPhoto1.Margin = New System.Windows.Forms.Padding(2)
        Me.SPhoto1.Name = "SPhoto1"
        Me.SPhoto1.Size = New System.Drawing.Size(164, 201)
        Me.SPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SPhoto1.TabIndex = 162
        Me.SPhoto1.TabStop = False
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(324, 462)
        Me.ShapeContainer1.TabIndex = 250
        Me.ShapeContainer1.TabStop = False
        'RectangleShape1
        Me.RectangleShape1.BackColor = System.Drawing.Color.White
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Navy
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(71, 57)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(181, 215)
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.Crimson
        Me.GroupBox4.Controls.Add(Me.CheckLock)
        Me.GroupBox4.Controls.Add(Me.CheckQuick)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.SPhoto2)
        Me.GroupBox4.Controls.Add(Me.BarCodeBtn)
        Me.GroupBox4.Controls.Add(Me.BarCodeBox)
        Me.GroupBox4.Controls.Add(Me.BarCodeName)
        Me.GroupBox4.Controls.Add(Me.BarCodeRoom)
        Me.GroupBox4.Controls.Add(Me.BarCodeSave)
        Me.GroupBox4.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox4.Location = New System.Drawing.Point(1016, 55)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(330, 480)
        Me.GroupBox4.TabIndex = 276
        Me.GroupBox4.TabStop = False
        'CheckLock
        Me.CheckLock.AutoSize = True
        Me.CheckLock.Checked = True
        Me.CheckLock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckLock.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckLock.ForeColor = System.Drawing.Color.White
        Me.CheckLock.Location = New System.Drawing.Point(259, 239)
        Me.CheckLock.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckLock.Name = "CheckLock"
        Me.CheckLock.Size = New System.Drawing.Size(56, Expire_Date)
        Me.CheckLock.TabIndex = 280
        Me.CheckLock.Text = "Lock"
        Me.CheckLock.UseVisualStyleBackColor = True
        'CheckQuick
        Me.CheckQuick.AutoSize = True
        Me.CheckQuick.Checked = True
        Me.CheckQuick.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckQuick.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CheckQuick.ForeColor = System.Drawing.Color.White
        Me.CheckQuick.Location = New System.Drawing.Point(258, 262)
        Me.CheckQuick.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckQuick.Name = "CheckQuick"
        Me.CheckQuick.Size = New System.Drawing.Size(61, Expire_Date)
        Me.CheckQuick.TabIndex = 278
        Me.CheckQuick.Text = "Quick"
        Me.CheckQuick.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.DarkRed
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(Soi, Soi)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(303, 43)
        Me.Button4.TabIndex = 249
        Me.Button4.Text = "รายการข้อมูลจากบัตรนักเรียน"
        Me.Button4.UseVisualStyleBackColor = False
        'SPhoto2
        Me.SPhoto2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPhoto2.Location = New System.Drawing.Point(80, 71)
        Me.SPhoto2.Margin = New System.Windows.Forms.Padding(2)
        Me.SPhoto2.Name = "SPhoto2"
        Me.SPhoto2.Size = New System.Drawing.Size(164, 201)
        Me.SPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SPhoto2.TabIndex = 274
        Me.SPhoto2.TabStop = False
        'BarCodeBtn
        Me.BarCodeBtn.Image = My.Resources.Resources.Barcode_icon96
        Me.BarCodeBtn.Location = New System.Drawing.Point(Birth_Date, 299)
        Me.BarCodeBtn.Name = "BarCodeBtn"
        Me.BarCodeBtn.Size = New System.Drawing.Size(123, 75)
        Me.BarCodeBtn.TabIndex = 269
        Me.BarCodeBtn.UseVisualStyleBackColor = True
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(324, 461)
        Me.ShapeContainer2.TabIndex = 275
        Me.ShapeContainer2.TabStop = False
        'RectangleShape2
        Me.RectangleShape2.BackColor = System.Drawing.Color.White
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.Color.Navy
        Me.RectangleShape2.BorderWidth = 2
        Me.RectangleShape2.Location = New System.Drawing.Point(69, 48)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(181, 215)
        'GroupBox5
        Me.GroupBox5.BackColor = System.Drawing.Color.PeachPuff
        Me.GroupBox5.Controls.Add(Me.Button5)
        Me.GroupBox5.Controls.Add(Me.PrintText)
        Me.GroupBox5.Controls.Add(Me.PhotoDisplay)
        Me.GroupBox5.Controls.Add(Me.PrintQueue)
        Me.GroupBox5.Controls.Add(Me.CheckSaveData)
        Me.GroupBox5.Controls.Add(Me.PrintCopy)
        Me.GroupBox5.Controls.Add(Me.PrintGraphic)
        Me.GroupBox5.Controls.Add(Me.mCbxReaderList)
        Me.GroupBox5.Controls.Add(Me.getReadCard)
        Me.GroupBox5.Controls.Add(Me.ShowXXXX)
        Me.GroupBox5.Location = New System.Drawing.Point(1014, 546)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(328, 94)
        Me.GroupBox5.TabIndex = 277
        Me.GroupBox5.TabStop = False
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(305, 9)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(Issue_Date, Issue_Date)
        Me.Button5.TabIndex = 268
        Me.Button5.UseVisualStyleBackColor = False
        'lbl1
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.Indigo
        Me.lbl1.Location = New System.Drawing.Point(7, 593)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(23, Road)
        Me.lbl1.TabIndex = 278
        Me.lbl1.Text = "lbl1"
        Me.lbl1.Visible = False
        'lbl2
        Me.lbl2.AutoSize = True
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.Indigo
        Me.lbl2.Location = New System.Drawing.Point(34, 593)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(23, Road)
        Me.lbl2.TabIndex = 279
        Me.lbl2.Text = "lbl2"
        Me.lbl2.Visible = False
        'lbl4
        Me.lbl4.AutoSize = True
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl4.ForeColor = System.Drawing.Color.Indigo
        Me.lbl4.Location = New System.Drawing.Point(104, 593)
        Me.lbl4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(23, Road)
        Me.lbl4.TabIndex = 281
        Me.lbl4.Text = "lbl4"
        Me.lbl4.Visible = False
        'lbl3
        Me.lbl3.AutoSize = True
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl3.ForeColor = System.Drawing.Color.Indigo
        Me.lbl3.Location = New System.Drawing.Point(77, 593)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(23, Road)
        Me.lbl3.TabIndex = 280
        Me.lbl3.Text = "lbl3"
        Me.lbl3.Visible = False
        'lbl8
        Me.lbl8.AutoSize = True
        Me.lbl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl8.ForeColor = System.Drawing.Color.Indigo
        Me.lbl8.Location = New System.Drawing.Point(249, 592)
        Me.lbl8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(23, Road)
        Me.lbl8.TabIndex = 285
        Me.lbl8.Text = "lbl8"
        Me.lbl8.Visible = False
        'lbl7
        Me.lbl7.AutoSize = True
        Me.lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl7.ForeColor = System.Drawing.Color.Indigo
        Me.lbl7.Location = New System.Drawing.Point(222, 592)
        Me.lbl7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(23, Road)
        Me.lbl7.TabIndex = 284
        Me.lbl7.Text = "lbl7"
        Me.lbl7.Visible = False
        'lbl6
        Me.lbl6.AutoSize = True
        Me.lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl6.ForeColor = System.Drawing.Color.Indigo
        Me.lbl6.Location = New System.Drawing.Point(179, 592)
        Me.lbl6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(23, Road)
        Me.lbl6.TabIndex = 283
        Me.lbl6.Text = "lbl6"
        Me.lbl6.Visible = False
        'lbl5
        Me.lbl5.AutoSize = True
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl5.ForeColor = System.Drawing.Color.Indigo
        Me.lbl5.Location = New System.Drawing.Point(152, 592)
        Me.lbl5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(23, Road)
        Me.lbl5.TabIndex = 282
        Me.lbl5.Text = "lbl5"
        Me.lbl5.Visible = False
        'lbl9
        Me.lbl9.AutoSize = True
        Me.lbl9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbl9.ForeColor = System.Drawing.Color.Indigo
        Me.lbl9.Location = New System.Drawing.Point(298, 593)
        Me.lbl9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Size = New System.Drawing.Size(23, Road)
        Me.lbl9.TabIndex = 286
        Me.lbl9.Text = "lbl9"
        Me.lbl9.Visible = False
        'CheckTime
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1350, 730)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lbl9)
        Me.Controls.Add(Me.lbl8)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblButton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.LblTimer)
        Me.Controls.Add(Me.LblDate)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Cmd8)
        Me.Controls.Add(Me.Cmd7)
        Me.Controls.Add(Me.Cmd6)
        Me.Controls.Add(Me.Cmd5)
        Me.Controls.Add(Me.Cmd4)
        Me.Controls.Add(Me.Cmd3)
        Me.Controls.Add(Me.Cmd2)
        Me.Controls.Add(Me.Cmd1)
        Me.Controls.Add(Me.EComment)
        Me.Controls.Add(Me.schname)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ReadAuto)
        Me.Controls.Add(Me.CmdTable2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.ReadPict)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblCase)
        Me.Controls.Add(Me.lblBanner)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdCheckIn)
        Me.Controls.Add(Me.CmdTable1)
        Me.Controls.Add(Me.Cmd9)
        Me.Controls.Add(Me.lblreader)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.xDate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TComment)
        Me.Controls.Add(Me.iDate)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.LabelData)
        Me.Controls.Add(Me.LabelPath)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DLXInfo)
        Me.Controls.Add(Me.DLLInfo)
        Me.Controls.Add(Me.SXDate)
        Me.Controls.Add(Me.SIDate)
        Me.Controls.Add(Me.SGender)
        Me.Controls.Add(Me.SBDate)
        Me.Controls.Add(Me.SIPlace)
        Me.Controls.Add(Me.SAddress)
        Me.Controls.Add(Me.SEName)
        Me.Controls.Add(Me.STName)
        Me.Controls.Add(Me.SNID)
        Me.Controls.Add(Me.CmdDirector9)
        Me.Controls.Add(Me.CmdDirector4)
        Me.Controls.Add(Me.CmdDirector3)
        Me.Controls.Add(Me.CmdDirector2)
        Me.Controls.Add(Me.CmdDirector1)
        Me.Controls.Add(Me.iPlace)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CheckTime"
        Me.Text = "WeSchool CheckTime Module"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.SPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.SPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
