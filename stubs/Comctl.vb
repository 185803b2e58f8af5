' Stand-in for the outside ActiveX controls of Comctl (AxComctlLib TreeView, ImageList, ProgressBar; ComctlLib Node), which cannot be had here:
' the tree and the progress bar are the Windows Forms ones, the image list is a hidden holder of images as in VB6.
Imports System.ComponentModel
Namespace AxComctlLib
    Public Class AxTreeView : Inherits TreeView : Implements ISupportInitialize
        Public Property OcxState As AxHost.State
        Public Shadows ReadOnly Property Nodes As New ComctlLib.Nodes(Me)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxImageList : Inherits Control : Implements ISupportInitialize
        Public Property OcxState As AxHost.State
        Public ReadOnly Property ListImages As New List(Of Image)

        Public Sub New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxProgressBar : Inherits ProgressBar : Implements ISupportInitialize
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ITreeViewEvents_OLEDragOverEvent : End Class
End Namespace

Namespace ComctlLib
    Public Enum TreeRelationshipConstants
        tvwChild = 4
    End Enum

    Public Enum ImageListColorDepthConstants
        imlColor8 = 8
    End Enum

    Public Class Node : Inherits TreeNode
        Public Property ExpandedImage As Object

        Public Property Key As String
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        Public Shadows ReadOnly Property Parent As Node
            Get
                Return CType(MyBase.Parent, Node)
            End Get
        End Property

        ' 既定のプロパティ (表示文字列)
        Public ReadOnly Property _ObjectDefault As String
            Get
                Return Text
            End Get
        End Property
    End Class

    Public Class Nodes
        Private ReadOnly mTree As TreeView

        Friend Sub New(ByVal tree As TreeView)
            mTree = tree
        End Sub

        ' Relative を指定すると、そのキーのノードの子として追加する。キーはツリー全体で一意
        Public Function Add(Optional ByVal Relative As Object = Nothing, Optional ByVal Relationship As TreeRelationshipConstants = TreeRelationshipConstants.tvwChild, Optional ByVal Key As String = "", Optional ByVal Text As String = "", Optional ByVal Image As Object = Nothing) As Node
            If Key <> "" AndAlso mTree.Nodes.Find(Key, True).Length > 0 Then Throw New ArgumentException("Key is not unique in collection")
            Dim objNode As New Node With {.Key = Key, .Text = Text, .ImageKey = CStr(Image)}
            ' In this stub, Relationship is ignored and Relative is matched only by key, so the
            ' new node always becomes the last child of the node with that key. The real ComctlLib
            ' Nodes.Add also accepts an index as Relative and can place the node first, last, next
            ' or previous among that node's siblings.
            If Relative Is Nothing Then
                mTree.Nodes.Add(objNode)
            Else
                mTree.Nodes.Find(CStr(Relative), True)(0).Nodes.Add(objNode)
            End If
            Return objNode
        End Function
    End Class
End Namespace
