Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Public Class TreeViewDataAccess

    Public Shared Function LoadTreeViewData(ByVal treeView As TreeView, ByVal path As String) As Boolean
        Dim stream As FileStream = Nothing
        Try
            '+ Setup the serializer for the type we want to read in
            Dim serializer As New XmlSerializer(GetType(TreeViewData))

            '+ Setup the filestream and xmltextreader to read the XML in
            stream = New FileStream(path, FileMode.Open)
            Dim reader As New XmlTextReader(stream)
            ' Stops the reader from resolving external resources, such as a DTD, that the file
            ' names.
            reader.XmlResolver = Nothing

            '+ Create the data structure and read in the serialized data
            Dim data As TreeViewData = CType( _
              serializer.Deserialize(reader), TreeViewData)

            '+ Populate the provided treeview from the data
            data.PopulateTree(treeView)
            ' Reached only after the file deserialized and the tree was filled, so a file that
            ' cannot be read keeps the previous name and title.
            sDBFileName = path
            OBJfrmMain.Text = "CDDB - " & sDBFileName
            xmlDocument = New XmlDocument()
            xmlDocument.XmlResolver = Nothing
            ' The serializer has already read the stream to its end, so it is rewound before the
            ' same file is loaded into xmlDocument.
            stream.Position = 0
            xmlDocument.Load(stream)
            reader.Close()
            stream.Close()
            stream = Nothing
            '+ Its convenient to indicate if we were successful or not from the LoadTreeViewData method
            Return (True)
        Catch e As Exception
            ' Every failure, from a missing file to malformed XML, comes back as False with no
            ' detail, and the file is closed.
            If stream IsNot Nothing Then stream.Close()
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' A failure closes the file and is handed on to the caller, which reports it.
    ''' </summary>
    Public Shared Sub SaveTreeViewData(ByVal treeView As TreeView, ByVal path As String)
        Dim stream As FileStream = Nothing
        Try
            '+ Setup the serializer for the type we want to save out
            Dim serializer As New XmlSerializer(GetType(TreeViewData))

            ' OpenOrCreate does not truncate, so without this delete a shorter document would
            ' leave the end of the old file behind.
            If System.IO.File.Exists(path) = True Then
                System.IO.File.Delete(path)
            End If

            ' Setup the filestream and xmltextwriter to write the XML out
            stream = New FileStream(path, FileMode.OpenOrCreate)
            Dim writer As New XmlTextWriter(stream, Nothing)

            ' Setup the datastructure we will need to write out
            '  Note: TreeViewData syncs up with the treeview
            serializer.Serialize(writer, New TreeViewData(treeView))

            ' Remember to free file resources
            writer.Close()
            stream.Close()
        Catch e As Exception
            If stream IsNot Nothing Then stream.Close()
            Throw
        End Try
    End Sub


    <Serializable()> Public Structure TreeViewData

        Public Nodes() As TreeNodeData

        Public Sub New(ByVal treeview As TreeView)
            ' An empty tree leaves Nodes as Nothing, which PopulateTree treats as nothing to add.
            If treeview.Nodes.Count = 0 Then Exit Sub '+ No nodes? Then nothing to save

            '+ Setup the array to contain that many nodes
            ReDim Nodes(treeview.Nodes.Count - 1)

            '+ Save each of the nodes into the array.
            Dim index As Integer
            For index = 0 To treeview.Nodes.Count - 1
                Nodes(index) = New TreeNodeData(treeview.Nodes(index))
            Next
        End Sub


        ''' <summary>
        ''' Appends to the nodes the tree already has and never clears them first.
        ''' </summary>
        Public Sub PopulateTree(ByVal treeview As TreeView)
            If Me.Nodes Is Nothing Then Exit Sub
            If Me.Nodes.Length = 0 Then Exit Sub

            treeview.BeginUpdate() '+ Prevent the treeview from "repainting" as we work on it

            '+ Convert each node data to a TreeNode object and add it to the treeview
            Dim counter As Integer
            For counter = 0 To Me.Nodes.Length - 1
                treeview.Nodes.Add(Me.Nodes(counter).ToTreeNode)
            Next

            treeview.EndUpdate() '+ Tell the treeview to "repaint"
        End Sub

    End Structure


    <Serializable()> Public Structure TreeNodeData
        '+ Basic node info
        Public Text As String
        Public ImageIndex As Integer
        Public SelectedImageIndex As Integer
        Public [Checked] As Boolean
        Public Expanded As Boolean
        '+ User info. Marked as [object] type but still must be Serializable
        Public Tag As Object
        '+ Additional TreeNodeData structures, making this a Structure with recursion.
        Public Nodes() As TreeNodeData

        Public Sub New(ByVal node As TreeNode)
            '+ Copy base node information
            Text = node.Text
            ImageIndex = node.ImageIndex
            SelectedImageIndex = node.SelectedImageIndex
            [Checked] = node.Checked
            Expanded = node.IsExpanded
            '+ Tag still must be serializable
            If Not node.Tag Is Nothing Then
                ' Only a Tag of a simple type (type codes after DBNull, Boolean to String) can be
                ' written by the XML serializer. Any other is dropped, so that node reloads with
                ' Tag Nothing.
                If Type.GetTypeCode(node.Tag.GetType) > TypeCode.DBNull Then
                    Tag = node.Tag
                End If
            End If
            '+ Add any childnodes
            If node.Nodes.Count = 0 Then Exit Sub '+ No subnodes? Then nothing to save
            ' Recurses once per level, so the call depth matches the tree depth.
            ReDim Nodes(node.Nodes.Count - 1)
            Dim index As Integer
            For index = 0 To node.Nodes.Count - 1
                Nodes(index) = New TreeNodeData(node.Nodes(index))
            Next
        End Sub

        Public Function ToTreeNode() As TreeNode
            '+ Create a new treenode based on the stored data and then
            '+ add any child nodes from the data and add them to the node.
            Dim newNode As New TreeNode(Text, ImageIndex, SelectedImageIndex)
            newNode.Checked = [Checked]
            newNode.Tag = Tag
            If Expanded Then newNode.Expand()

            '+ Now check on any subnodes and convert those as well if any exist
            If Not Nodes Is Nothing Then
                ' An empty child array gives the same leaf node as Nothing.
                If Nodes.Length = 0 Then Return newNode

                Dim counter As Integer
                For counter = 0 To Nodes.Length - 1
                    newNode.Nodes.Add(Nodes(counter).ToTreeNode)
                Next
            End If

            Return newNode
        End Function

    End Structure

End Class
