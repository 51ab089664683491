Namespace Cylaza.Mediware.CAS.Domain
    ' The store's common parameters.
    Public Class StoreParameterDto
        ' Decimals of the store's rates.
        Public Property HON_INVENTORYDECIMAL As Integer
    End Class
End Namespace
