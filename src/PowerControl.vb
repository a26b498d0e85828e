' A panel that can collapse and be disabled, holding one section of a power. Configure runs after
' pcName and AlwaysShow are set: it builds a title bar from them, moves the existing child
' controls below the bar and wires the clicks. Clicking the title collapses or expands the panel
' through ExpandedHeight. The title button disables the panel by keeping each child's Enabled
' value in its Tag and restores those values when enabled again. The HTML, text and XML methods
' pass their input through unchanged unless a derived panel overrides them.
Partial Public Class PowerControl

    Public pcName As String
    ''' <summary>
    ''' Zero means the panel is expanded; any other value is the height saved at collapse, restored
    ''' on the next toggle.
    ''' </summary>
    Public ExpandedHeight As Integer

    Public isDisabled As Boolean
    Public AlwaysShow As Boolean
    Public RequiresControl As String
    Public GlobalString As String
    Public DoNotUse As Boolean

    Public Sub New()
        Me.InitializeComponent()
        Me.BackColor = System.Drawing.Color.Gainsboro
    End Sub
#Region "Control Events"
    Public Sub ToggleActive()
        ' Example: a 200-high panel with its 32-high bar shrinks to 36, and ExpandedHeight keeps
        ' 200 until the next click.
        If Me.ExpandedHeight = 0 Then
            Me.ExpandedHeight = Height
            Me.Height = Me.pn_TitleBar.Height + 4
        Else
            Me.Height = Me.ExpandedHeight
            Me.ExpandedHeight = 0
        End If
    End Sub
    Public Sub ToggleEnable()
        Dim c As Control

        If Me.isDisabled Then
            DoNotUse = False
            ' Re-enabling happens only when Core.RequiredControlIsEnabled accepts RequiresControl;
            ' otherwise isDisabled stays True.
            If Core.RequiredControlIsEnabled(RequiresControl) Then
                isDisabled = False
                btn_Active.Text = "Disable"
                For Each c In Me.Controls
                    ' Restores the Enabled value saved in Tag during disabling; the title bar's
                    ' Tag was set True in Configure.
                    c.Enabled = c.Tag
                    pn_TitleBar.BackColor = Color.White
                    txt_Title.ForeColor = Color.Black
                Next
            End If
        Else
            isDisabled = True
            DoNotUse = True

            btn_Active.Text = "Enable"
            For Each c In Me.Controls
                ' The toggle button and the title bar stay usable, so the panel can still be
                ' re-enabled and collapsed.
                If c.Name <> "btn_Active" AndAlso c IsNot pn_TitleBar Then
                    c.Tag = c.Enabled
                    c.Enabled = False
                    pn_TitleBar.BackColor = Color.LightGray
                    txt_Title.ForeColor = Color.White
                End If
            Next
            ' Only the disabling branch calls Core, passing this panel's pcName.
            Core.DisableDependentControls(Me.pcName)
        End If
    End Sub
#End Region

    Public Sub Configure()
        Me.BorderStyle = BorderStyle.FixedSingle
        pn_TitleBar = New Panel
        txt_Title = New Label
        btn_Active = New Button

        pn_TitleBar.Name = "pn_TitleBar"
        pn_TitleBar.BackColor = Color.White
        pn_TitleBar.BorderStyle = BorderStyle.FixedSingle
        ' Subtracting 4 leaves room for the borders; SizeChanged repeats this width and the button
        ' offset when the panel resizes.
        pn_TitleBar.Width = Me.Width - 4
        pn_TitleBar.Height = 32
        pn_TitleBar.Left = 1
        pn_TitleBar.Top = 1
        pn_TitleBar.Tag = True


        txt_Title.Font = New Font("Trebuchet MS", 10, FontStyle.Bold)
        txt_Title.Text = Me.pcName
        txt_Title.Top = 6
        txt_Title.Left = 2
        txt_Title.AutoSize = True

        btn_Active.Name = "btn_Active"
        btn_Active.Width = 60
        btn_Active.Height = 24
        btn_Active.Left = Me.pn_TitleBar.Width - 66
        btn_Active.Top = 2
        btn_Active.Text = "Disable"
        btn_Active.TextAlign = ContentAlignment.MiddleCenter
        btn_Active.BackColor = Color.White
        btn_Active.Font = New Font("Verdana", 7, FontStyle.Regular)

        pn_TitleBar.Controls.Add(Me.txt_Title)
        AddHandler pn_TitleBar.Click, AddressOf ToggleActive
        AddHandler txt_Title.Click, AddressOf ToggleActive

        ' An AlwaysShow panel gets no toggle button, so it cannot be disabled from its title bar.
        If Not Me.AlwaysShow Then
            pn_TitleBar.Controls.Add(btn_Active)
            AddHandler btn_Active.Click, AddressOf ToggleEnable
        End If
        Controls.Add(Me.pn_TitleBar)
        ' Example: a 200-high panel becomes 232, and each other child moves down 32 so the bar
        ' sits above the content.
        Me.Height = Me.Height + pn_TitleBar.Height
        For Each c As Control In Me.Controls
            If c IsNot pn_TitleBar Then
                c.Top += pn_TitleBar.Height
            End If
        Next
    End Sub
    ''' <summary>
    ''' Records whether a loaded panel is in use, so that a power rendered without showing its
    ''' panels leaves out an attack that was saved disabled.
    ''' </summary>
    Public WriteOnly Property SetState() As Boolean
        Set(ByVal value As Boolean)
            DoNotUse = Not value
        End Set
    End Property
    Public Overridable Function ToHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function
    Public Overridable Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function
    ''' <summary>
    ''' Returns the builder untouched, so a panel without an override adds nothing to the saved XML.
    ''' </summary>
    Public Overridable Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        Return XMLBuilder
    End Function
    Public Overridable Function ToText(ByVal tString As String) As String
        Return tString
    End Function
    Public Overridable Sub FromXML(ByVal XMLBuilder As XMLHandler)
    End Sub

    Private Sub PowerControl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The title bar may not exist yet when the size changes, so it is checked before use.
        If pn_TitleBar IsNot Nothing Then
            Me.pn_TitleBar.Width = Me.Width - 4
            Me.btn_Active.Left = Me.pn_TitleBar.Width - 66
        End If
    End Sub
End Class
