' Holds per-row data for two tree grids, one for controls and one for source strings. Each info
' object is appended to an ArrayList, and its list position is written into the item data of a
' chosen column on the tree row. GetForIndex reads that number back and returns the matching
' object. The link holds only while entries are appended, because removing or inserting entries
' would shift positions.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging

Public Class ControlsNodeInfo
    Public ComponentName As String
    Public FullPropName As String
    Public SimpleName As String
    Public StringID As Integer = -1
    Public ArrayIndexOrCount As Integer
    Public ResourceName As String
    Public ControlsScanID As Integer = -1
    Public ClassName As String = ""
    Public ProgID As String = ""
    Public IsHidden As Boolean = False
    Public CompilerName As String = ""
End Class
Public Class ControlsNodeInfos
    Inherits ArrayList

    ''' <summary>
    ''' Tree whose cells store the list positions; mItemDataCol chooses which column's item data
    ''' holds them.
    ''' </summary>
    Private mSftTree As AxSftTree.AxSftTree
    Private mItemDataCol As Integer
    Public Sub New(ByVal stTree As AxSftTree.AxSftTree, ByVal ItemDataCol As Integer)
        mSftTree = stTree
        mItemDataCol = ItemDataCol
    End Sub

    Public Overloads Function Add(ByVal Value As ControlsNodeInfo) As Integer
        Return MyBase.Add(Value)
    End Function
    Default Public Overloads Property Item(ByVal Index As Integer) As ControlsNodeInfo
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As ControlsNodeInfo)
            MyBase.Item(Index) = Value
        End Set
    End Property
    ''' <summary>
    ''' Example: with two infos already stored, the new one lands at position 2, and row Index gets
    ''' item data 2 in mItemDataCol. GetForIndex(Index) later reads 2 and returns it.
    ''' </summary>
    Public Function AddNewForIndex(ByVal Index As Integer) As ControlsNodeInfo
        Dim NewVal As New ControlsNodeInfo
        Dim ItemData As Integer
        ItemData = Add(NewVal)
        mSftTree.set_CellItemData(Index, mItemDataCol, ItemData)
        Return NewVal
    End Function
    Public Function GetForIndex(ByVal Index As Integer) As ControlsNodeInfo
        ' The row must have been filled by AddNewForIndex first, or the number read back does not
        ' refer to this row's info.
        Dim ItemData As Integer = mSftTree.get_CellItemData(Index, mItemDataCol)
        Return Item(ItemData)
    End Function
End Class

Public Class SourceNodeInfo
    Public ComponentName As String
    Public LineNumber As Integer = -1
    Public IndexOnLine As Integer = -1
    Public StringID As Integer = -1
    Public IsHidden As Boolean = False
    Public StartOfStatement As Integer = -1
    Public EndOfStatement As Integer = -1
    Public SourceScanID As Integer = -1
    Public IsVerbatim As Boolean = False
    Public ContainsEscape As Boolean

End Class
Public Class SourceNodeInfos
    Inherits ArrayList

    Private mSftTree As AxSftTree.AxSftTree
    Private mItemDataCol As Integer

    Public Sub New(ByVal stTree As AxSftTree.AxSftTree, ByVal ItemDataCol As Integer)
        MyBase.New()
        mSftTree = stTree
        mItemDataCol = ItemDataCol
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object; AddNewForIndex converts the position
    ''' to Integer under Option Strict Off.
    ''' </summary>
    Public Overloads Function Add(ByVal Value As SourceNodeInfo)
        Return MyBase.Add(Value)
    End Function
    Default Public Overloads Property Item(ByVal Index As Integer) As SourceNodeInfo
        Get
            Return MyBase.Item(Index)
        End Get
        Set(ByVal Value As SourceNodeInfo)
            MyBase.Item(Index) = Value
        End Set
    End Property
    Public Function AddNewForIndex(ByVal Index As Integer) As SourceNodeInfo
        Dim NewVal As New SourceNodeInfo
        Dim ItemData As Integer = Add(NewVal)
        ' Same row-to-position link as in ControlsNodeInfos, stored in this tree's own item data
        ' column.
        mSftTree.set_CellItemData(Index, mItemDataCol, ItemData)
        Return NewVal
    End Function
    Public Function GetForIndex(ByVal Index As Integer) As SourceNodeInfo
        Dim ItemData As Integer = mSftTree.get_CellItemData(Index, mItemDataCol)
        Return Item(ItemData)
    End Function
End Class
