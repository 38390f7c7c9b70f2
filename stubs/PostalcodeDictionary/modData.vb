' Stands in for the module modData of the postal-code dictionary assembly (PostalcodeDictionary). The
' program puts the text to look up in cmdPostalCode or cmdAddress, shows frmPostalCodeSearch, and
' reads the chosen postal code and address back from PostalCodeAcquisition and AddressAcquisition
' (frmBelcho3.3.vb, frmGenzaiEdit.vb); clsPostalcode.modClear empties all four.
Namespace PostalcodeDictionary

    Public Module modData
        Public cmdPostalCode As String
        Public cmdAddress As String
        Public PostalCodeAcquisition As String
        Public AddressAcquisition As String
    End Module

End Namespace
