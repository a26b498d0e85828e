''' <summary>
''' A form control for editing a two-level tree of class features, where each node's Text is its
''' name and its Tag is its description. Selecting a node copies both into the text boxes, and
''' editing the boxes writes straight back into the selected node. ToHTML fills two template
''' placeholders from the tree. ToXML and FromXML save and restore the tree through XMLHandler,
''' keyed by ccName.
''' </summary>
Public Class ccClassFeatures
    Inherits _4eClassCreator.ClassControl

    Public Sub New()
        ccName = "Class Features"
        Me.AlwaysShow = True
    End Sub

    Private Sub btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_New.Click
        Dim newNode As New TreeNode
        newNode.Text = "New Feature"
        ' Starting the Tag as an empty string means selecting the node shows a blank description
        ' rather than Nothing.
        newNode.Tag = ""
        Me.tv_Features.Nodes.Add(newNode)
        Me.tv_Features.SelectedNode = newNode
    End Sub

    Private Sub btn_NewSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewSub.Click
        If Me.tv_Features.SelectedNode IsNot Nothing Then
            ' When a sub-feature is selected, selection moves to its parent first, so this button
            ' only ever adds nodes one level deep.
            If Me.tv_Features.SelectedNode.Level > 0 Then
                Me.tv_Features.SelectedNode = Me.tv_Features.SelectedNode.Parent
            End If

            Dim newNode As New TreeNode
            newNode.Text = "New Sub-Feature"
            newNode.Tag = ""
            Me.tv_Features.SelectedNode.Nodes.Add(newNode)
            Me.tv_Features.SelectedNode.Expand()
            Me.tv_Features.SelectedNode = newNode
        End If
    End Sub

    Private Sub tv_Features_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv_Features.AfterSelect
        ' Only top-level selections enable the sub-feature button.
        If e.Node.Level <= 0 Then
            Me.btn_NewSub.Enabled = True
        End If
        ' Setting the box fires txt_Name_TextChanged, which writes the same text back to the
        ' already selected node, so the node is unchanged.
        Me.txt_Name.Text = e.Node.Text
        Me.txt_Description.Text = e.Node.Tag
    End Sub

    Private Sub txt_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Name.TextChanged
        If Me.tv_Features.SelectedNode IsNot Nothing Then
            Me.tv_Features.SelectedNode.Text = Me.txt_Name.Text
        End If
    End Sub

    Private Sub txt_Description_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Description.TextChanged
        If Me.tv_Features.SelectedNode IsNot Nothing Then
            Me.tv_Features.SelectedNode.Tag = Me.txt_Description.Text
        End If
    End Sub

    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        If Me.tv_Features.SelectedNode IsNot Nothing Then
            Me.tv_Features.SelectedNode.Remove()
        End If

    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim featureList As String = ""
        Dim featureHTML As String = ""

        For Each curNode As TreeNode In Me.tv_Features.Nodes
            featureList += "<li type=""square"">"
            Dim nextLine As String = ""
            ' The name is upper-cased one character at a time, e.g. "Arcane Power" becomes "ARCANE
            ' POWER".
            For Each c As Char In curNode.Text
                nextLine += Char.ToUpper(c)
            Next
            featureList += "<u><b><font color=""#A63D00"">" & nextLine & "</font></b></u>"

            featureList += CRtoBR(curNode.Tag)

            ' The summary table gets one row per top-level feature; sub-features appear only in
            ' the full list.
            featureHTML += "<tr><td>" & curNode.Text & "</td></tr>"

            For Each subChild As TreeNode In curNode.Nodes
                featureList += "<div><b>" & subChild.Text & "</b></div>"
                featureList += CRtoBR(subChild.Tag)
            Next
            featureList += "<br><br>"

        Next

        ' With no nodes, the list placeholder becomes "None" and the table gets a single "-" row.
        If featureList.Length = 0 Then featureList = "None"

        If featureHTML.Length = 0 Then
            featureHTML = "<tr><td>-</td></tr>"
        End If

        tHTML = tHTML.Replace("#CLASSFEATURELIST#", featureList)
        tHTML = tHTML.Replace("#CLASSFEATURES#", featureHTML)

        Return tHTML
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        Dim loadedList As List(Of TreeNode) = XMLBuilder.GetTreeViewForControl(Me.ccName, Me.tv_Features)

        If loadedList IsNot Nothing Then
            ' Loaded nodes are appended after any nodes already in the tree.
            For Each tn As TreeNode In loadedList
                Me.tv_Features.Nodes.Add(tn)
            Next
            Me.tv_Features.ExpandAll()
        End If

    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        ' The tree must be added between opening and committing the class control entry.
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlTreeView(Me.tv_Features)
        XMLBuilder.CommitClassControl()

        Return XMLBuilder
    End Function

End Class
