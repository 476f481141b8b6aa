Imports ElbeZa.CDF.Enum

''' <summary>
''' Serializing an instance also serializes Payor and Receiver, so PartyBase and everything it
''' holds must be serializable too.
''' </summary>
<Serializable()> _
Friend Class CaseData

#Region " Attributes "

    ''' <summary>
    ''' Payor and Receiver start as Nothing; reading their members before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Friend Payor As PartyBase
    Friend Receiver As PartyBase
    ''' <summary>
    ''' Text fields start as empty strings rather than Nothing, so they can be compared or
    ''' joined without null checks.
    ''' </summary>
    Friend CaseYear As String = ""
    Friend DocketNum As String = ""
    Friend FileNum As String = ""
    Friend PayorStatusID As Integer = 2 'Default "Parents Live separately/didn't marry" 
    ' payor number of children (Under 12)
    Friend NumChildrenBelow12 As Integer = 0
    ' payor number of children between 12 and 17
    Friend ChildrenBetween12And17 As Integer = 0
    ' the number of days that children stayed with the payor
    Friend TotalOverNights As Integer = 365 'Default ALL days for Payor

    Friend WorkSheetType As Integer = 1

#End Region

#Region " Notes "

    Friend CaseNotes As String = ""
    Friend IncomeNotes As String = ""
    Friend FedTaxNotes As String = ""
    Friend StateTaxNotes As String = ""
    Friend NameNotes As String = ""
    Friend GenderNotes As String = ""
    Friend DOBNotes As String = ""
    Friend TFSNotes As String = ""
    Friend FillingNotes As String = ""
    Friend DependentsNotes As String = ""
    Friend AgeNotes As String = ""
    Friend BlindNotes As String = ""
    Friend DisableNotes As String = ""
    Friend EduNotes As String = ""
    Friend OthersNotes As String = ""
#End Region

End Class
