''' <summary>
''' Declares the buy-now form, which has no event handlers or logic of its own.
''' </summary>
Public Class FormBuyNow



End Class
