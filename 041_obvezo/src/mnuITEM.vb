' Draws one entry of a custom pop-up menu onto a caller's form and drives the cascading submenu
' behaviour for it. Callers set the properties, which only fill private fields, and then call
' KhoiTao, which places an icon, a caption and a child-marker label when TYPE is "ITEM", or a thin
' grey line for any other TYPE. Each label carries the entry ID in Tag and its level in
' AccessibleDescription, and the mouse handlers read these back. Hovering shows or hides the forms
' in StartUp.MNU_FORM by comparing levels and tags, and a left click on an entry without children
' passes its ID to StartUp.DoProg.
Option Strict Off
Option Explicit On 
Public Class mnuITEM
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' MyClass.New runs the parameterless constructor first, so the labels exist before the
    ''' container takes ownership and disposes the item along with itself.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblICON As System.Windows.Forms.Label
    Friend WithEvents lblTEXT As System.Windows.Forms.Label
    Friend WithEvents lblCHILD As System.Windows.Forms.Label
    Friend WithEvents pnlLine As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblICON = New System.Windows.Forms.Label
        Me.lblTEXT = New System.Windows.Forms.Label
        Me.lblCHILD = New System.Windows.Forms.Label
        Me.pnlLine = New System.Windows.Forms.Label
        '
        'lblICON
        '
        Me.lblICON.Font = New System.Drawing.Font(".VnTime", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblICON.Location = New System.Drawing.Point(104, 91)
        Me.lblICON.Name = "lblICON"
        Me.lblICON.TabIndex = 0
        Me.lblICON.Text = "Label1"
        '
        'lblTEXT
        '
        Me.lblTEXT.AccessibleDescription = ""
        Me.lblTEXT.AccessibleName = ""
        Me.lblTEXT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTEXT.Location = New System.Drawing.Point(17, 17)
        Me.lblTEXT.Name = "lblTEXT"
        Me.lblTEXT.TabIndex = 0
        Me.lblTEXT.Text = "Label2"
        '
        'lblCHILD
        '
        Me.lblCHILD.Font = New System.Drawing.Font(".VnTime", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHILD.Location = New System.Drawing.Point(17, 54)
        Me.lblCHILD.Name = "lblCHILD"
        Me.lblCHILD.Size = New System.Drawing.Size(50, 23)
        Me.lblCHILD.TabIndex = 0
        Me.lblCHILD.Text = "Label3"
        '
        'pnlLine
        '
        Me.pnlLine.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlLine.Location = New System.Drawing.Point(17, 91)
        Me.pnlLine.Name = "pnlLine"
        Me.pnlLine.Size = New System.Drawing.Size(220, 2)
        Me.pnlLine.TabIndex = 0
        Me.pnlLine.Text = "Label1"

    End Sub
#End Region


#Region " Separator bar component"

    ''' <summary>
    ''' Because Option Strict is Off, the Object-typed setters below convert implicitly to these
    ''' field types, so a value that cannot convert, or is out of range for Short or Byte, throws
    ''' when it is assigned.
    ''' </summary>
    Private varICON, varTEXT, varHINT As String
    Private varTop, varLEFT As Integer
    Private varLev As Short
    Private varID As String
    Private varFormIndex As Short
    Private varFMNU As Object
    Private varITEMTOP As Short
    Private varShow As Boolean
    Private varType As String
    Private varSubname As String
    ''' <summary>
    ''' 1 marks an entry that opens a submenu and 0 a leaf; any other value gets neither the child
    ''' image nor a hover or left-click action.
    ''' </summary>
    Private varCHILD As Byte
    Private varPro As String                  ' Text to call other form or report


    Public Property CHILD() As Object
        Get
            CHILD = varCHILD
        End Get
        Set(ByVal Value As Object)
            varCHILD = Value
        End Set
    End Property

    Public Property HINT() As Object
        Get
            HINT = varHINT
        End Get
        Set(ByVal Value As Object)
            varHINT = Value
        End Set
    End Property

    Public Property SUBNAME() As Object
        Get
            SUBNAME = varSubname
        End Get
        Set(ByVal Value As Object)
            varSubname = Value
        End Set
    End Property

    Public Property [TYPE]() As Object
        Get
            TYPE = varType
        End Get
        Set(ByVal Value As Object)
            varType = Value
        End Set
    End Property

    Public Property FormIndex() As Object
        Get
            FormIndex = varFormIndex
        End Get
        Set(ByVal Value As Object)
            varFormIndex = Value
        End Set
    End Property

    Public Property ITEMTOP() As Object
        Get
            ITEMTOP = varITEMTOP
        End Get
        Set(ByVal Value As Object)
            varITEMTOP = Value
        End Set
    End Property


    Public Property PARENTFORM() As Object
        Get
            PARENTFORM = varFMNU
        End Get
        Set(ByVal Value As Object)
            varFMNU = Value
        End Set
    End Property

    Public Property [ICON]() As Object
        Get
            ICON = varICON
        End Get
        Set(ByVal Value As Object)
            varICON = Value
        End Set
    End Property

    Public Property [TEXT]() As Object
        Get
            TEXT = varTEXT
        End Get
        Set(ByVal Value As Object)
            varTEXT = Value
        End Set
    End Property

    Public Property [TOP]() As Object
        Get
            TOP = varTop
        End Get
        Set(ByVal Value As Object)
            varTop = Value
        End Set
    End Property

    Public Property [LEFT]() As Object
        Get
            LEFT = varLEFT
        End Get
        Set(ByVal Value As Object)
            varLEFT = Value
        End Set
    End Property

    Public Property Pro_File() As Object
        Get
            Pro_File = varPro
        End Get
        Set(ByVal Value As Object)
            varPro = Value
        End Set
    End Property

    Public Property ID() As Object
        Get
            ID = varID
        End Get
        Set(ByVal Value As Object)
            varID = Value
        End Set
    End Property

    ''' <summary>
    ''' KhoiTao writes this level as text into each label's AccessibleDescription, and the hover
    ''' handler compares it with the level held by each submenu form.
    ''' </summary>
    Public Property [LEVEL]() As Short
        Get
            LEVEL = varLev
        End Get
        Set(ByVal Value As Short)
            varLev = Value
        End Set
    End Property


    ''' <summary>
    ''' Reads only the backing fields, so every property must be set before this call. Images load
    ''' from a Bitmaps folder under the current directory, and a missing file makes Image.FromFile
    ''' throw.
    ''' </summary>
    Public Sub KhoiTao(ByVal objFORM As Object)
        If varType = "ITEM" Then       'Cha = 0 
            With lblICON
                .Location = New Point(varLEFT, varTop)
                .Size = New Size(32, 32)
                .Text = varPro
                .Image = Image.FromFile(CurDir & "/Bitmaps/" & varICON)
                .Tag = varID
                .AccessibleDescription = CStr(varLev)
            End With

            With lblTEXT
                .Location = New Point(varLEFT + 40, varTop)
                .Size = New Size(300, 32)
                .Font = New System.Drawing.Font("Tahoma", 8.5!)
                .Text = varTEXT
                .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                .Tag = varID
                .AccessibleDescription = CStr(varLev)
            End With

            With lblCHILD
                ' The child marker sits 230 pixels right of LEFT when the host form's
                ' AccessibleDescription equals 1, and 195 pixels right otherwise; for example,
                ' LEFT 10 gives x 240 or 205.
                If objFORM.AccessibleDescription = 1 Then
                    .Location = New Point(varLEFT + 230, varTop)
                Else
                    .Location = New Point(varLEFT + 195, varTop)
                End If
                .Size = New Size(32, 32)
                .Text = ""
                .Tag = varID
                If varCHILD = 1 Then
                    .Image = Image.FromFile(CurDir & "/Bitmaps/child.gif")
                Else
                    .Image = Nothing
                End If
                .AccessibleDescription = CStr(varLev)
            End With

            pnlLine.Visible = False

            '-----------------------------------------
            objFORM.Controls.AddRange(New System.Windows.Forms.Control() {lblICON, lblTEXT, lblCHILD})
        Else            'HẾT ITEM 
            'LÀ LINE 
            pnlLine.Visible = True
            With pnlLine
                ' Separator rows add only the line, indented 3 pixels and placed 16 pixels below
                ' TOP (halfway down a 32-pixel row); width 200 replaces the designer's 220.
                .Location = New Point(varLEFT + 3, varTop + 16)
                .Width = 200
            End With
            objFORM.Controls.AddRange(New System.Windows.Forms.Control() {pnlLine})
        End If

        ' The 300-pixel caption, which starts at LEFT+40, overlaps the marker's position, so the
        ' marker is raised above it.
        lblCHILD.BringToFront()
    End Sub

    '' Relocate when isn't enough space for ITEM
    Private Function ReLocate(ByVal d As Integer, ByVal intIndex As Short) As Integer
        Dim varMATHIENTAI, varF As Integer

        ' Space left below the proposed top d, keeping a 20-pixel margin at the bottom of the
        ' primary screen.
        varMATHIENTAI = Windows.Forms.Screen.PrimaryScreen.Bounds.Height - d - 20    'Vị Trí bắt đầu của con

        ' A taller form is moved up by the excess; for example, screen 768, d 600 and form height
        ' 200 give space 148, excess 52 and top 548. A form taller than the screen less 20 pixels
        ' gets a negative top.
        If StartUp.MNU_FORM(intIndex).Height > varMATHIENTAI Then

            varF = StartUp.MNU_FORM(intIndex).Height - varMATHIENTAI
            d = d - varF
            Return d
        Else
            Return d
        End If
    End Function

    ''' <summary>
    ''' All three labels share these handlers, so the row highlights as a unit and MouseLeave
    ''' restores it.
    ''' </summary>
    Private Sub ITEM_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblICON.MouseMove, lblTEXT.MouseMove, lblCHILD.MouseMove
        'Set the properties
        lblTEXT.BackColor = System.Drawing.Color.SteelBlue
        lblCHILD.BackColor = System.Drawing.Color.SteelBlue
        lblTEXT.ForeColor = System.Drawing.Color.White

        Cursor.Current = Cursors.Hand
    End Sub

    Private Sub ITEM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblICON.MouseLeave, lblTEXT.MouseLeave, lblCHILD.MouseLeave
        lblTEXT.BackColor = System.Drawing.Color.Transparent
        lblCHILD.BackColor = System.Drawing.Color.Transparent
        lblTEXT.ForeColor = System.Drawing.Color.Black
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ITEM_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblICON.MouseHover, lblTEXT.MouseHover, lblCHILD.MouseHover
        Dim i As Short
        Dim varTAG As String
        Dim intLev As Integer


        varTAG = sender.Tag
        ' The label's Top plus the host form's Top is the vertical position at which the submenu
        ' opens, level with the hovered row.
        StartUp.IT_TOP = sender.Top
        StartUp.F_TOP = varFMNU.Top
        StartUp.NEXT_TOP = StartUp.IT_TOP + StartUp.F_TOP

        ' A leaf entry closes every submenu form deeper than its own level, which collapses any
        ' open branch when the mouse moves onto it.
        If varCHILD = 0 Then    'Parent
            For i = 1 To StartUp.NOF
                If StartUp.MNU_FORM(i).AccessibleDescription > CInt(sender.AccessibleDescription) Then
                    StartUp.MNU_FORM(i).Hide()
                End If
            Next
        End If

        If varCHILD = 1 Then     'Level
            ' The loop starts at 1, so MNU_FORM(0) is never shown or hidden here and only serves
            ' as the width reference.
            For i = 1 To StartUp.NOF
                ' Opens the form exactly one level deeper whose Tag equals this entry's ID; every
                ' other deeper form is hidden.
                If (StartUp.MNU_FORM(i).AccessibleDescription = CInt(sender.AccessibleDescription) + 1) And (StartUp.MNU_FORM(i).Tag = varTAG) Then
                    StartUp.NEXT_TOP = StartUp.IT_TOP + StartUp.F_TOP
                    StartUp.MNU_FORM(i).picLogo.Visible = False
                    intLev = CInt(StartUp.MNU_FORM(i).AccessibleDescription)
                    StartUp.MNU_FORM(i).Show()
                    ' ReLocate runs after Show and pulls the form up if it would pass the bottom
                    ' of the screen.
                    StartUp.MNU_FORM(i).Top = ReLocate(StartUp.NEXT_TOP, i)
                    StartUp.MNU_FORM(i).Width = StartUp.MNU_FORM(0).Width - 32
                    ' Simplifies to Width * (level - 1) + 32; width 200 gives 232 at level 2 and
                    ' 432 at level 3, so each level sits one width to the right of the previous
                    ' one.
                    StartUp.MNU_FORM(i).Left = StartUp.MNU_FORM(i).Width * (intLev - 1) - (intLev - 2) * 32 + 32 * (intLev - 1)
                Else
                    If StartUp.MNU_FORM(i).AccessibleDescription > CInt(sender.AccessibleDescription) Then
                        StartUp.MNU_FORM(i).Hide()
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub ITEM_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblICON.MouseDown, lblTEXT.MouseDown, lblCHILD.MouseDown
        ' A right click only copies this entry's ID, caption, icon and CHILD flag into StartUp;
        ' any other button runs a leaf entry through DoProg, using the label's Tag, which holds
        ' the ID.
        If e.Button = MouseButtons.Right Then
            StartUp.idmenu = varID
            StartUp.textmenu = varTEXT
            StartUp.iconmenu = varICON
            StartUp.mnuchild = varCHILD
        Else
            Dim varTAG As String
            varTAG = sender.Tag
            If varCHILD = 0 Then       ' Chi goi khi nhap vao item (chua nhap vao line)
                Call StartUp.DoProg(varTAG)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the assignment to the Short succeeds. Any runtime error jumps to
    ''' err_1 and yields False, and Return True keeps the success path from falling into that block.
    ''' </summary>
    Private Function CHU(ByVal strChuoi As String) As Boolean
        On Error GoTo err_1
        Dim i As Short
        i = LEFT(strChuoi, 1)
        Return True
err_1:
        CHU = False
    End Function

#End Region

End Class
