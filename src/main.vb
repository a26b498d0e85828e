''' <summary>
''' The ClassCreatorMain window
''' </summary>
''' <remarks>
''' Created: 06.11.2009
''' </remarks>
Public Class Main

#Region " Form Events "

    ''' <summary>
    ''' Runs once when the window first loads: it sets up the shared Core state, checks for a newer
    ''' release, then opens any file passed on the command line. Core.Initialise must come first
    ''' because the later steps read Core.Application and the Core windows.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Core.Initialise()
        Me.Text = Core.Application.NameAndVersion
        Core.NewVersion = VersionCheck.CheckForNewVersion

        If Core.NewVersion IsNot Nothing AndAlso Core.NewVersion.Length > 0 Then
            ' The version check's text must contain a space; only the part before the first space
            ' is kept as the version, so "2.1 notes" gives "2.1".
            Core.TheVersion = Core.NewVersion.Substring(0, Core.NewVersion.IndexOf(" "))
            ' The dialog appears whenever the two version strings differ, whether the remote one
            ' is newer or older.
            If Core.TheVersion <> Core.Application.Version And Core.NewVersion.Length > 0 Then
                Dim NewVersionDig As New NewVersionDialog
                NewVersionDig.NewVersion = Core.NewVersion
                NewVersionDig.ShowDialog()
            End If
        End If

        '*** Check command line and see if someone launched this application directly by openning a file
        If Command.Length > 0 Then
            'The command contains the file path. Figure out the file format and open it up

            Dim TheFilePath As String = Command.Replace(ControlChars.Quote, "")
            ' The whole command line, with its quotes removed, is taken as one path; the extension
            ' is lowercased so ".4EC" also matches, and any other extension opens nothing.
            Dim TheExt As String = IO.Path.GetExtension(TheFilePath).ToLower

            Select Case TheExt
                Case ".4ec"
                    Core.ClassCreatorWindow.LoadClassFromFile(TheFilePath)
                    ' ShowDialog blocks until the editor closes, so this window stays hidden the
                    ' whole time and comes back afterwards.
                    Me.Hide()
                    Core.ClassCreatorWindow.ShowDialog()
                    Me.Show()

                Case ".4ep"
                    Core.PowerCreatorWindow.LoadPowerFromFile(TheFilePath)
                    Me.Hide()
                    Core.PowerCreatorWindow.ShowDialog()
                    Me.Show()
            End Select
        End If

    End Sub

#End Region

#Region " Button Controls "

    Private Sub btn_PowerCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PowerCreator.Click
        ' The editor window is a shared Core instance that is reused, so DoNew clears the previous
        ' work before it is shown.
        Core.PowerCreatorWindow.DoNew()
        Me.Hide()
        Core.PowerCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Closes every open form and ends the message loop, not just this window.
        Windows.Forms.Application.Exit()
    End Sub

    Private Sub btn_ClassCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClassCreator.Click
        Core.ClassCreatorWindow.DoNew()
        Me.Hide()
        Core.ClassCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

    Private Sub btn_CardCreator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CardCreator.Click
        Core.PowerCardCreatorWindow.DoNew()
        Me.Hide()
        Core.PowerCardCreatorWindow.ShowDialog()
        Me.Show()
    End Sub

#End Region

#Region " Menu Controls "

    Private Sub btn_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_About.Click
        Dim AboutWindow As New About
        AboutWindow.ShowDialog()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Dim HelpWindow As New Help
        HelpWindow.ShowDialog()
    End Sub

#End Region

#Region " Debug "

    Private Sub btn_Debug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Debug.Click
        'Capture the form as displayed on the screen into a PDF
        Dim myPDF As New PDFHandler
        myPDF.NewPDF()
        ' The capture is built from a fresh template form, not from a form already on screen.
        myPDF.WinFormToXForm(New PDFPowerCardTemplate)
        ' The output path is fixed, so each run overwrites the earlier file.
        myPDF.SavePDF("C:\DebugPDFWinFormCapture.pdf")
    End Sub

#End Region

End Class
