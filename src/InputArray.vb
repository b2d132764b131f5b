Imports System.Collections
Public Class InputArray
    Inherits CollectionBase
    Private ReadOnly HostForm As Form

    Public Sub New(ByVal host As Form)
        HostForm = host
    End Sub

    Public Function AddNewInpCtl() As DataInput
        Dim DtInp As New DataInput
        ' Header labels use InputHeader and detail labels use InputDetails, each converted to
        ' Integer and read as a packed ARGB color.
        DtInp.lblTitle.BackColor = Color.FromArgb(CInt(oXML.InputHeader))
        DtInp.lblRange.BackColor = Color.FromArgb(CInt(oXML.InputHeader))
        DtInp.lblSub1.BackColor = Color.FromArgb(CInt(oXML.InputDetails))
        DtInp.lblConv.BackColor = Color.FromArgb(CInt(oXML.InputDetails))
        DtInp.lblSubT.BackColor = Color.FromArgb(CInt(oXML.InputDetails))
        List.Add(DtInp)
        ' Forwarding each control's val_changed through condvalHandler lets listeners subscribe
        ' once to this collection.
        AddHandler DtInp.val_changed, AddressOf condvalHandler

        Return DtInp
    End Function

    ''' <summary>
    ''' Relays the control's index and new value unchanged.
    ''' </summary>
    Public Sub condvalHandler(ByVal ndx As Short, ByVal newVal As String)
        RaiseEvent val_changed(ndx, newVal)
    End Sub
    Public Event val_changed(ByVal idx As Short, ByVal val As String)

    Public Sub Remove()
        If Count > 0 Then
            ' Only the last-added control is removed; an empty collection is left unchanged.
            List.RemoveAt(Count - 1)
        End If
    End Sub


    Default Public ReadOnly Property item(ByVal Index As Integer) As DataInput
        Get
            ' Index must lie from 0 to Count-1.
            Return CType(List.Item(Index), DataInput)
        End Get
    End Property

End Class
