<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class חפש_באוצר
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(חפש_באוצר))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.חפשבפרוייקט = New System.Windows.Forms.ToolStripMenuItem()
        Me.בחרטווחמיליםלחיפושToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.חפש_מספר_ספר = New System.Windows.Forms.ToolStripMenuItem()
        Me.חפש_בקטלוג_אוצר = New System.Windows.Forms.ToolStripMenuItem()
        Me.חפש_בקטלוג_השות = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ארגן_הסטורית_חיפושים = New System.Windows.Forms.ToolStripMenuItem()
        Me.מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.אישורToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.גימטריה = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.הפעלה_אוטומטית = New System.Windows.Forms.ToolStripMenuItem()
        Me.חיפוש_ברירת_מחדל = New System.Windows.Forms.ToolStripMenuItem()
        Me.אוצרהחכמה_מחדל = New System.Windows.Forms.ToolStripMenuItem()
        Me.פרוייקטהשות_מחדל = New System.Windows.Forms.ToolStripMenuItem()
        Me.מקש_חם = New System.Windows.Forms.ToolStripMenuItem()
        Me.רשימת_מקשים_חמים = New System.Windows.Forms.ToolStripComboBox()
        Me.הסרמקשחםToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.הוראותשימוש = New System.Windows.Forms.ToolStripMenuItem()
        Me.אודות = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.יציאה = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Process1 = New System.Diagnostics.Process()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.חפשבפרוייקט, Me.חפש_מספר_ספר, Me.חפש_בקטלוג_אוצר, Me.חפש_בקטלוג_השות, Me.ToolStripSeparator3, Me.ארגן_הסטורית_חיפושים, Me.גימטריה, Me.ToolStripSeparator2, Me.הפעלה_אוטומטית, Me.חיפוש_ברירת_מחדל, Me.מקש_חם, Me.הוראותשימוש, Me.אודות, Me.ToolStripSeparator1, Me.יציאה})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(324, 308)
        Me.ContextMenuStrip1.TabStop = True
        '
        'חפשבפרוייקט
        '
        Me.חפשבפרוייקט.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.בחרטווחמיליםלחיפושToolStripMenuItem, Me.ToolStripComboBox1})
        Me.חפשבפרוייקט.Name = "חפשבפרוייקט"
        Me.חפשבפרוייקט.Size = New System.Drawing.Size(323, 22)
        Me.חפשבפרוייקט.Text = "חפש בפרוייקט השו""ת"
        '
        'בחרטווחמיליםלחיפושToolStripMenuItem
        '
        Me.בחרטווחמיליםלחיפושToolStripMenuItem.Name = "בחרטווחמיליםלחיפושToolStripMenuItem"
        Me.בחרטווחמיליםלחיפושToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.בחרטווחמיליםלחיפושToolStripMenuItem.Text = "בחר טווח מילים לחיפוש"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"5", "10", "20", "30", "40", "50", "60", "80", "100", "127", "משפט", "פסקה", "מסמך"})
        Me.ToolStripComboBox1.MaxDropDownItems = 22
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 26)
        '
        'חפש_מספר_ספר
        '
        Me.חפש_מספר_ספר.Name = "חפש_מספר_ספר"
        Me.חפש_מספר_ספר.Size = New System.Drawing.Size(323, 22)
        Me.חפש_מספר_ספר.Text = "חפש ב" & ChrW(&H202B) & "סייר Windows" & ChrW(&H202C)
        '
        'חפש_בקטלוג_אוצר
        '
        Me.חפש_בקטלוג_אוצר.Name = "חפש_בקטלוג_אוצר"
        Me.חפש_בקטלוג_אוצר.Size = New System.Drawing.Size(323, 22)
        Me.חפש_בקטלוג_אוצר.Text = "חפש בקטלוג אוצר החכמה"
        '
        'חפש_בקטלוג_השות
        '
        Me.חפש_בקטלוג_השות.Name = "חפש_בקטלוג_השות"
        Me.חפש_בקטלוג_השות.Size = New System.Drawing.Size(323, 22)
        Me.חפש_בקטלוג_השות.Text = "חפש בקטלוג השו""ת"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(320, 6)
        '
        'ארגן_הסטורית_חיפושים
        '
        Me.ארגן_הסטורית_חיפושים.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem, Me.ToolStripComboBox2, Me.אישורToolStripMenuItem})
        Me.ארגן_הסטורית_חיפושים.Name = "ארגן_הסטורית_חיפושים"
        Me.ארגן_הסטורית_חיפושים.Size = New System.Drawing.Size(323, 22)
        Me.ארגן_הסטורית_חיפושים.Text = "מחק חיפושים ישנים באוצר החכמה"
        '
        'מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem
        '
        Me.מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem.Name = "מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem"
        Me.מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem.Text = "מחק והשאר כך חיפושים אחרונים:"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70"})
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(121, 26)
        '
        'אישורToolStripMenuItem
        '
        Me.אישורToolStripMenuItem.Name = "אישורToolStripMenuItem"
        Me.אישורToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.אישורToolStripMenuItem.Text = "אישור"
        Me.אישורToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'גימטריה
        '
        Me.גימטריה.Name = "גימטריה"
        Me.גימטריה.Size = New System.Drawing.Size(323, 22)
        Me.גימטריה.Text = "גימטריה"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(320, 6)
        '
        'הפעלה_אוטומטית
        '
        Me.הפעלה_אוטומטית.CheckOnClick = True
        Me.הפעלה_אוטומטית.Name = "הפעלה_אוטומטית"
        Me.הפעלה_אוטומטית.Size = New System.Drawing.Size(323, 22)
        Me.הפעלה_אוטומטית.Text = "הפעל עם הפעלת המחשב"
        '
        'חיפוש_ברירת_מחדל
        '
        Me.חיפוש_ברירת_מחדל.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.אוצרהחכמה_מחדל, Me.פרוייקטהשות_מחדל})
        Me.חיפוש_ברירת_מחדל.Name = "חיפוש_ברירת_מחדל"
        Me.חיפוש_ברירת_מחדל.Size = New System.Drawing.Size(323, 22)
        Me.חיפוש_ברירת_מחדל.Text = "בלחיצה על האייקון חפש ב..."
        '
        'אוצרהחכמה_מחדל
        '
        Me.אוצרהחכמה_מחדל.CheckOnClick = True
        Me.אוצרהחכמה_מחדל.Name = "אוצרהחכמה_מחדל"
        Me.אוצרהחכמה_מחדל.Size = New System.Drawing.Size(180, 22)
        Me.אוצרהחכמה_מחדל.Text = "אוצר החכמה"
        '
        'פרוייקטהשות_מחדל
        '
        Me.פרוייקטהשות_מחדל.CheckOnClick = True
        Me.פרוייקטהשות_מחדל.Name = "פרוייקטהשות_מחדל"
        Me.פרוייקטהשות_מחדל.Size = New System.Drawing.Size(180, 22)
        Me.פרוייקטהשות_מחדל.Text = "פרוייקט השו""ת"
        '
        'מקש_חם
        '
        Me.מקש_חם.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.רשימת_מקשים_חמים, Me.הסרמקשחםToolStripMenuItem})
        Me.מקש_חם.Name = "מקש_חם"
        Me.מקש_חם.Size = New System.Drawing.Size(323, 22)
        Me.מקש_חם.Text = "קבע מקש חם לחיפוש באוצר החכמה"
        Me.מקש_חם.ToolTipText = "כאשר תלחץ על המקש החם בכל מקום שתהיה יופעל החיפוש המהיר באוצר החכמה"
        '
        'רשימת_מקשים_חמים
        '
        Me.רשימת_מקשים_חמים.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.רשימת_מקשים_חמים.Items.AddRange(New Object() {"F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "CTRL+F12", "CTRL+F11", "CTRL+F10", "CTRL+F9", "CTRL+F8", "CTRL+F7", "CTRL+F6", "CTRL+F5", "CTRL+F4", "CTRL+F3", "CTRL+F2", "CTRL+F1"})
        Me.רשימת_מקשים_חמים.MaxDropDownItems = 33
        Me.רשימת_מקשים_חמים.Name = "רשימת_מקשים_חמים"
        Me.רשימת_מקשים_חמים.Size = New System.Drawing.Size(121, 26)
        Me.רשימת_מקשים_חמים.ToolTipText = "נסה לבחור מקש חם שאתה לא משתמש בו בשום תוכנית אחרת , העדף מקש בודד ולא צירף "
        '
        'הסרמקשחםToolStripMenuItem
        '
        Me.הסרמקשחםToolStripMenuItem.Name = "הסרמקשחםToolStripMenuItem"
        Me.הסרמקשחםToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.הסרמקשחםToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.הסרמקשחםToolStripMenuItem.Text = "הסר מקש חם"
        '
        'הוראותשימוש
        '
        Me.הוראותשימוש.Name = "הוראותשימוש"
        Me.הוראותשימוש.Size = New System.Drawing.Size(323, 22)
        Me.הוראותשימוש.Text = "הוראות שימוש"
        '
        'אודות
        '
        Me.אודות.Name = "אודות"
        Me.אודות.Size = New System.Drawing.Size(323, 22)
        Me.אודות.Text = "אודות"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(320, 6)
        '
        'יציאה
        '
        Me.יציאה.Name = "יציאה"
        Me.יציאה.Size = New System.Drawing.Size(323, 22)
        Me.יציאה.Text = "יציאה"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "שרות החיפוש המהיר באוצר החכמה הופעל כעת"
        Me.NotifyIcon1.BalloonTipTitle = "הודעה"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "חפש באוצר החכמה את תוכן לוח הזיכרון"
        Me.NotifyIcon1.Visible = True
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.FileName = "C:\Windows\explorer.exe"
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'חפש_באוצר
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ClientSize = New System.Drawing.Size(412, 50)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "חפש_באוצר"
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.Text = "חיפוש מהיר באוצר החכמה"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents הוראותשימוש As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents יציאה As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents אודות As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents חפשבפרוייקט As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents גימטריה As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents בחרטווחמיליםלחיפושToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents חפש_בקטלוג_אוצר As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents חפש_בקטלוג_השות As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ארגן_הסטורית_חיפושים As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents אישורToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents חפש_מספר_ספר As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents הפעלה_אוטומטית As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents מקש_חם As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents רשימת_מקשים_חמים As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents הסרמקשחםToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents חיפוש_ברירת_מחדל As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents אוצרהחכמה_מחדל As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents פרוייקטהשות_מחדל As System.Windows.Forms.ToolStripMenuItem

End Class
