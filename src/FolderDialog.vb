' Declares a structure of three Long totals for a folder (size, file count, folder count) and an
' enum of three item image states.
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.VBMath
Imports System.Drawing.Imaging

''' <summary>
''' フォルダのプロパティ
''' </summary>
Public Structure FolderProperty
  Dim Size As Long
  Dim FileCount As Long
  Dim FolderCount As Long
End Structure
#Region "列挙体"
''' <summary>
''' アイテムの状態
''' </summary>
Public Enum ItemImage As Integer
  ClosedFolder
  OpenedFolder
  File
End Enum
#End Region
