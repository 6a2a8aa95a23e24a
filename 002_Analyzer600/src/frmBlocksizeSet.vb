''' <summary>
''' The set blocksize calculator: the data set calculator with the two words every set block
''' carries.
''' </summary>
Public Class frmBlocksizeSet

    Protected Overrides ReadOnly Property BlockOverhead As Integer
        Get
            Return 2
        End Get
    End Property

End Class
