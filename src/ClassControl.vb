''' <summary>
''' Builds a collapsible, switchable section panel. Configure adds a title bar and shifts the
''' existing children below it. Init runs Configure; subclasses fill their lists before calling it.
''' Clicking the bar collapses or expands the panel. The bar's button disables the children and
''' restores them, keeping each child's earlier Enabled state in its Tag. The overridable HTML and
''' XML members pass their input through unchanged until a subclass extends them.
''' </summary>
Public Class ClassControl

    Public ccName As String
    Public pn_TitleBar As Panel
    Public txt_Title As Label
    Public btn_Active As Button
    ''' <summary>
    ''' Zero means expanded; while collapsed it holds the full height to restore.
    ''' </summary>
    Public ExpandedHeight As Integer
    Public isDisabled As Boolean
    Public AlwaysShow As Boolean
    Public RequiresControl As String
    Public GlobalString As String

    Public Sub New()
        InitializeComponent()
        Me.BackColor = Color.Gainsboro
    End Sub

    Public Sub ToggleActive()
        ' A 200-pixel panel with a 32-pixel bar collapses to 36 and stores 200. The next click
        ' restores 200 and resets this field to 0.
        If ExpandedHeight = 0 Then
            ExpandedHeight = Me.Height
            Me.Height = pn_TitleBar.Height + 4
        Else
            Me.Height = ExpandedHeight
            ExpandedHeight = 0
        End If
    End Sub

    Public Sub ToggleEnable()
        If isDisabled Then
            ' When the section named by RequiresControl is not enabled, nothing changes and the
            ' section stays disabled.
            If RequiredControlIsEnabled(RequiresControl) Then
                isDisabled = False
                btn_Active.Text = "-"
                For Each ctl As Control In Me.Controls
                    ' Restores the state saved when the section was disabled; CBool turns an empty
                    ' Tag into False.
                    ctl.Enabled = CBool(ctl.Tag)
                    pn_TitleBar.BackColor = Color.White
                    txt_Title.ForeColor = Color.Black
                Next
            End If
        Else
            isDisabled = True
            btn_Active.Text = "+"
            For Each ctl As Control In Me.Controls
                ' The title bar stays enabled so its button can switch the section back on.
                If Not ctl.Name = "pn_TitleBar" Then
                    ctl.Tag = ctl.Enabled
                    ctl.Enabled = False
                    pn_TitleBar.BackColor = Color.LightGray
                    txt_Title.ForeColor = Color.White
                End If
            Next
            ' Passes this section's name on so sections that require it can be disabled too.
            DisableDependentControls(ccName)
        End If
    End Sub

    ''' <summary>
    ''' Each call adds another title bar, so it should run once, after the subclass's controls are
    ''' placed.
    ''' </summary>
    Public Sub Configure()
        Me.BorderStyle = BorderStyle.FixedSingle
        pn_TitleBar = New Panel
        txt_Title = New Label
        btn_Active = New Button

        pn_TitleBar.Name = "pn_TitleBar"
        pn_TitleBar.BackColor = Color.White
        pn_TitleBar.BorderStyle = BorderStyle.FixedSingle
        pn_TitleBar.Width = Me.Width - 4
        pn_TitleBar.Height = 32
        pn_TitleBar.Left = 1
        pn_TitleBar.Top = 1
        pn_TitleBar.Tag = True

        txt_Title.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        txt_Title.Text = ccName
        txt_Title.Top = 6
        txt_Title.Left = 2
        txt_Title.AutoSize = True

        btn_Active.Name = "btn_Activate"
        btn_Active.Width = 60
        btn_Active.Height = 24
        btn_Active.Left = pn_TitleBar.Width - 66
        btn_Active.Top = 2
        btn_Active.Text = "-"
        btn_Active.TextAlign = ContentAlignment.MiddleCenter
        btn_Active.BackColor = Color.White
        btn_Active.Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)


        pn_TitleBar.Controls.Add(txt_Title)
        AddHandler pn_TitleBar.Click, AddressOf ToggleActive
        AddHandler txt_Title.Click, AddressOf ToggleActive
        ' AlwaysShow sections get no button and so cannot be switched off from the bar.
        If AlwaysShow = False Then
            pn_TitleBar.Controls.Add(btn_Active)
            AddHandler btn_Active.Click, AddressOf ToggleEnable
        End If

        Me.Controls.Add(pn_TitleBar)

        ' Grows the panel by the bar's 32 pixels and moves every other child down by the same
        ' amount.
        Me.Height = Me.Height + pn_TitleBar.Height
        For Each ctl As Control In Me.Controls
            If Not ctl Is pn_TitleBar Then
                ctl.Top = ctl.Top + pn_TitleBar.Height
            End If
        Next ctl
    End Sub

    ''' <summary>
    ''' Gives the section its title bar. A section with lists fills them first, then calls this.
    ''' </summary>
    Public Overridable Sub Init()
        Configure()
    End Sub

    ''' <summary>
    ''' Sets a new class's values; a section whose controls start empty keeps them.
    ''' </summary>
    Public Overridable Sub InitClear()
    End Sub

    ''' <summary>
    ''' The section's type name, which ClassCreator.DoNew compares.
    ''' </summary>
    Public ReadOnly Property ControlType() As String
        Get
            Return Me.GetType.Name
        End Get
    End Property

    ''' <summary>
    ''' The default returns the text unchanged; subclasses add their own markup.
    ''' </summary>
    Public Overridable Function ToHTML(ByVal tHTML As String) As String
        Return tHTML
    End Function

    Public Overridable Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        Return XMLBuilder
    End Function

    Public Overridable Sub FromXML(ByVal XMLBuilder As XMLHandler)

    End Sub

    Private Sub ClassControl_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        ' SizeChanged can fire before Configure has created the bar.
        If Not pn_TitleBar Is Nothing Then
            pn_TitleBar.Width = Me.Width - 4
            btn_Active.Left = pn_TitleBar.Width - 66
        End If
    End Sub

End Class
