''' <summary>
''' Handler signature that receives a sender object and a Decimal value.
''' </summary>
Public Delegate Sub ValueChangedHandler(ByVal sender As Object, ByVal value As Decimal)
