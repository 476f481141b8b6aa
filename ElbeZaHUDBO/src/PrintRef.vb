''' <summary>
''' Supplies the refinance print layout, and Purchase creates it instead of PrintHUD when the loaded
''' file type is Refinance. The two template methods return a path in the application template
''' folder for the chosen paper size. The default GetFieldData property turns a field tag made of
''' object, line and field names into the text to print. It routes each object name to one group of
''' the base-class ParentBO_ and throws for a tag it cannot resolve.
''' </summary>
Public Class PrintRef : Inherits PrintBase

    ''' <summary>
    ''' Friend, so only code in this assembly, such as the Purchase constructor, can create it; the
    ''' parent case goes straight to the PrintBase constructor.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub

    Public Overrides Function GetTemplateName(ByVal PaperSize As PrintBase.PaperType) As String

        ' The file name is appended straight to the folder name, with no separator added here.
        Dim TemplateName As String = Common.GetAppTemplateFolderName

        Select Case PaperSize
            Case PaperType.Letter
                TemplateName += "HUD1A-Letter.txd"
            ' Any size other than Letter gets the Legal template, so a new PaperType value would
            ' print on Legal.
            Case Else ' Legal
                TemplateName += "HUD1A-Legal.txd"
        End Select

        Return TemplateName
    End Function

    ''' <summary>
    ''' Same selection as GetTemplateName, but for the addendum pages.
    ''' </summary>
    Public Overrides Function GetAddemdumTemplateName(ByVal PaperSize As PrintBase.PaperType) As String

        Dim TemplateName As String = Common.GetAppTemplateFolderName

        Select Case PaperSize
            Case PaperType.Letter
                TemplateName += "addendum1A-letter.txd"
            Case Else ' Legal
                TemplateName += "addendum1A-legal.txd"
        End Select

        Return TemplateName
    End Function

    ''''''''''''''''''''    GET FIELD DATA    '''''''''''''''''''''

    Default Protected Overrides ReadOnly Property GetFieldData(ByVal ObjectName As String, ByVal LineName As String, ByVal FieldName As String) As String
        Get
            ' Stays Nothing when no case matches or when the matched getter itself returns
            ' Nothing, and both cases end in the exception below.
            Dim Value As String = Nothing
            With ParentBO_
                ' Each case compares ObjectName with one tag and the first match wins; most pass
                ' LineName, FieldName and LoadDataType on unchanged.
                Select Case ObjectName
                    Case Is = g800
                        Value = .Group800(LineName, FieldName, LoadDataType)

                    Case Is = g900
                        Value = .Group900(LineName, FieldName, LoadDataType)

                    Case Is = g1000
                        Value = .Group1000(LineName, FieldName, LoadDataType)

                    Case Is = g1100
                        Value = .Group1100(LineName, FieldName, LoadDataType)

                    Case Is = g1200
                        Value = .Group1200(LineName, FieldName, LoadDataType)

                    Case Is = g1300
                        Value = .Group1300(LineName, FieldName, LoadDataType)

                    Case Is = g1400
                        Value = .Group1400(LineName, FieldName, LoadDataType)

                    Case Is = g1500
                        Value = .Group1500(LineName, FieldName, LoadDataType)

                    Case Is = g1600
                        Value = .Group1600(LineName, FieldName, LoadDataType)

                    Case Is = gBorro
                        Value = .Borrower(LineName, FieldName, LoadDataType)

                    Case Is = gSeller
                        Value = .Seller(LineName, FieldName, LoadDataType)

                    Case Is = gLender
                        Value = .Lender(LineName, FieldName, LoadDataType)

                    Case Is = gSettle
                        Value = .SettlementAgent(LineName, FieldName, LoadDataType)

                    Case Is = gProp
                        Value = .PropertyLocation(LineName, FieldName, LoadDataType)

                    Case Is = gB
                        Value = .GroupB(LineName, FieldName, LoadDataType)
                    ' GFEPrint returns the automatic GFE group when its AutoGFEPrint flag is set
                    ' and the manual one otherwise, so this tag prints from either.
                    Case "GFE"
                        Value = .GFEPrint.GetFieldData(LineName, FieldName, LoadDataType)

                    Case Is = gLT
                        Value = .GroupLoanTerm(LineName, FieldName, LoadDataType)

                    ' The ledger, set-offs and miscellaneous text, number and date fields are
                    ' looked up by FieldName alone, ignoring LineName and LoadDataType.
                    Case Is = gLedger
                        Value = .LedgerBO(FieldName)

                    Case Is = gSO
                        Value = .GroupSetOffs(FieldName)

                    Case Is = MortCompany1
                        Value = .CaseMortgageCompany1(LineName, FieldName, LoadDataType)

                    Case Is = MortCompany2
                        Value = .CaseMortgageCompany2(LineName, FieldName, LoadDataType)

                    Case Is = CLender
                        Value = .CaseLender2(LineName, FieldName, LoadDataType)

                    Case Is = OtherAttorney
                        Value = .OtherAttorney(LineName, FieldName, LoadDataType)

                    Case Is = "Firm"
                        Value = .Firm(LineName, FieldName, LoadDataType)

                    Case Is = Realtor1
                        Value = .Realtor1(LineName, FieldName, LoadDataType)

                    Case Is = Realtor2
                        Value = .Realtor2(LineName, FieldName, LoadDataType)

                    Case Is = GTitle
                        Value = .CaseTitle(LineName, FieldName, LoadDataType)

                    Case Is = Misc1
                        Value = .MiscParty1(LineName, FieldName, LoadDataType)

                    Case Is = Misc2
                        Value = .MiscParty2(LineName, FieldName, LoadDataType)

                    Case Is = Misc3
                        Value = .MiscParty3(LineName, FieldName, LoadDataType)

                    Case Is = MiscText
                        Value = .MiscTexts(FieldName)

                    Case Is = MiscNum
                        Value = .MiscNumbers(FieldName)

                    Case Is = MiscDate
                        Value = .MiscDates(FieldName)

                    ' Only TransAmt, MortAmount and Name2 are served here. For example,
                    ' DocFld.x.TransAmt reads GroupB line x, while Name2 always reads Realtor1 at
                    ' Line0 whatever LineName says, and any other field name throws.
                    Case Is = DocFld
                        Select Case FieldName
                            Case Is = "TransAmt"
                                Value = .GroupB(LineName, FieldName, LoadDataType)

                            Case Is = "MortAmount"
                                Value = .Lender(LineName, FieldName, LoadDataType)

                            Case Is = Name2
                                Value = .Realtor1(Line0, FieldName, LoadDataType)
                        End Select

                End Select
            End With

            If Value Is Nothing Then
                Throw New Exception(ObjectName & "." & LineName & "." & FieldName & " Not an valid field tag.")
            End If

            ' A value for which Common.IsOnlyFromToText returns True prints as blank.
            If Common.IsOnlyFromToText(Value) = True Then
                Value = ""
            End If

            ' An empty string is a valid result; only Nothing counts as an unknown tag.
            Return Value
        End Get
    End Property

End Class
