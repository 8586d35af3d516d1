Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Purpose     : One item's stock and reorder levels for a store counter
    ''' </summary>
    Public Class ReOrderUpdationStoreDTO
        Public Property ItemCode As Integer
        Public Property MinQty As Integer
        Public Property MaxQty As Integer
        Public Property MinReQty As Integer
        Public Property MedReQty As Integer
        Public Property MaxReQty As Integer
    End Class

End Namespace
