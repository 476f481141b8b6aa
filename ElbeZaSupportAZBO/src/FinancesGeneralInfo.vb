' Keeps the basic financial-statement details of a case and resolves them into printable text. It
' holds no dirty flag of its own: each change is forwarded to the owning CaseManager. SaveData
' writes one XML element through the manager's TextWriter and nests the output of other business
' objects reached through the manager inside it. The default indexed property maps a field tag to
' text, drawing on this object and on the husband, wife and general info objects held by the
' manager.
Imports System.ComponentModel

Public Class FinancesGeneralInfo
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Heading put in front of the notes text when the "Notes_Label" tag is printed.
    ''' </summary>
    Private Const BasicNotesLblValue As String = "Financials Basic Info"

    ''' <summary>
    ''' Shared case context. It supplies the XML writer, the other business objects and the dirty
    ''' flag these setters raise.
    ''' </summary>
    Private Manager_ As CaseManager


    ''' <summary>
    ''' Friend, so only code in this assembly creates the object. The attorney fee amount is built
    ''' with the same manager so it writes to the same case.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        AttFee_ = New SupportAZAmount(Manager)

    End Sub

    ''' <summary>
    ''' StatementDateExists_ is only written by its setter. The StatementDateExists getter works the
    ''' answer out from StatementDate_ instead.
    ''' </summary>
    Private StatementsFor_ As Int32, StatementDate_ As Date = Date.MinValue, StatementDateExists_ As Boolean = False, _
    SourceOfFound_ As String, Notes_ As String = ""

    ''' <summary>
    ''' Write-only forwarding, so every setter here marks the whole case as changed rather than this
    ''' object alone.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    Public Property StatementsFor() As Int32
        Get
            Return StatementsFor_
        End Get
        Set(ByVal value As Int32)
            If StatementsFor_ <> value Then
                MarkDirty = True
                StatementsFor_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Date but exposed as a short date string, which drops any time part. CDate throws
    ''' on text that cannot be read as a date.
    ''' </summary>
    Public Property StatementDate() As String
        Get
            Return StatementDate_.ToShortDateString
        End Get
        Set(ByVal value As String)
            ' Compares as short date strings, so two times on the same day count as no change. The
            ' round trip through ToShortDateString also strips the time before storing.
            If Not StatementDate_.ToShortDateString = CDate(value).ToShortDateString Then
                MarkDirty = True
                StatementDate_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' True whenever the stored date differs from Date.MinValue, regardless of what was last
    ''' assigned to this property.
    ''' </summary>
    Public Property StatementDateExists() As Boolean
        Get
            Return StatementDate_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal value As Boolean)
            If StatementDateExists_ <> value Then
                MarkDirty = True
                StatementDateExists_ = value
            End If
            ' Clearing the flag resets the date to MinValue, so the getter then returns False.
            ' Assigning True does not set a date, so the getter stays False until StatementDate is
            ' given one.
            If StatementDateExists_ = False Then
                StatementDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so its events can be handled here. It is created once in the constructor
    ''' and exposed read-only.
    ''' </summary>
    Private WithEvents AttFee_ As SupportAZAmount

    Public ReadOnly Property AttFee() As SupportAZAmount
        Get
            Return AttFee_
        End Get
    End Property

    Public Property SourceOfFound() As String
        Get
            Return SourceOfFound_
        End Get
        Set(ByVal value As String)
            If SourceOfFound_ <> value Then
                MarkDirty = True
                SourceOfFound_ = value
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The attributes must be written before the nested child elements. XmlWriter only accepts
    ''' attributes while the start tag is still open, so moving the child SaveData calls above them
    ''' would fail.
    ''' </summary>
    Public Sub SaveData()

        With Manager_.TextWriter


            .WriteStartElement("finances_basicinfo")



            ' Written as text through implicit conversion, with the date as a short date string
            ' and MinValue standing for "no date".
            .WriteAttributeString("statements_for", StatementsFor)

            .WriteAttributeString("Notes", Notes)

            .WriteAttributeString("statements_dat", StatementDate)

            .WriteAttributeString("source_of_found", SourceOfFound)
            ' The household income, support contribution and attorney fee elements become children
            ' of finances_basicinfo, in this order.
            Manager_.FinanceHoudholdIncomeBO.SaveData("house_hold_people_w_income_details")
            Manager_.Fin_SupportContrbuForOtherBO.SaveData("support_contribution_for_other_details")
            AttFee.SaveCompElement("att_fee")


            .WriteEndElement()
        End With

    End Sub


    ''' <summary>
    ''' Maps a print tag to display text. Filer tags follow StatementsFor, where 1 picks the husband
    ''' and 2 the wife, and any other value yields "". A tag matched by no Case leaves the result
    ''' Nothing, which raises the exception at the end.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Select Case FieldName
                Case "StatementsFor"
                    ' For example, StatementsFor = 2 prints the wife's name built from Name1,
                    ' MiddleInitial and Name2 by the print helper.
                    Select Case StatementsFor
                        Case 2
                            GetFieldData = Manager_.PrintBO.GetFullName(Manager_.WifeInfoBO.Name1, Manager_.WifeInfoBO.MiddleInitial, Manager_.WifeInfoBO.Name2)
                        Case 1
                            GetFieldData = Manager_.PrintBO.GetFullName(Manager_.HusbandInfoBO.Name1, Manager_.HusbandInfoBO.MiddleInitial, Manager_.HusbandInfoBO.Name2)


                        Case Else
                            GetFieldData = ""
                    End Select
                Case "FilerDOB"
                    Select Case StatementsFor
                        Case 2
                            If Manager_.WifeInfoBO.BirthDateExists Then
                                GetFieldData = Manager_.WifeInfoBO.BirthDate.ToString

                            Else
                                GetFieldData = ""
                            End If
                        Case 1
                            If Manager_.HusbandInfoBO.BirthDateExists Then
                                GetFieldData = Manager_.HusbandInfoBO.BirthDate.ToString

                            Else
                                GetFieldData = ""
                            End If

                        Case Else
                            GetFieldData = ""
                    End Select
                Case "FilerAddress"
                    Select Case StatementsFor
                        Case 2
                            With Manager_.WifeInfoBO
                                GetFieldData = Common.GetFullAddress(.Address.Address1, .Address.Address2, .Address.City, .Address.State, .Address.Zip, Common.AddressCombinedType.Full)
                            End With
                        Case 1
                            With Manager_.HusbandInfoBO
                                GetFieldData = Common.GetFullAddress(.Address.Address1, .Address.Address2, .Address.City, .Address.State, .Address.Zip, Common.AddressCombinedType.Full)
                            End With

                        Case Else
                            GetFieldData = ""
                    End Select
                Case "MarriageDt"
                    If Manager_.GeneralInfoBO.MarriageDateExists Then
                        GetFieldData = Manager_.GeneralInfoBO.MarriageDate.ToString
                    Else
                        GetFieldData = ""
                    End If
                ' The "DivorceDt" tag is filled from the general info separation date.
                Case "DivorceDt"
                    If Manager_.GeneralInfoBO.SeparationDateExists Then
                        GetFieldData = Manager_.GeneralInfoBO.SeparationDate.ToString
                    Else
                        GetFieldData = ""
                    End If
                Case "StDate"
                    If StatementDateExists Then
                        GetFieldData = StatementDate.ToString
                    Else
                        GetFieldData = ""
                    End If
                Case "AttFee"

                    GetFieldData = AttFee.GetPrintAmount
                Case "AttFeeSource"
                    ' Concatenating with "" turns a Nothing source into an empty string, so this
                    ' tag never trips the invalid-tag check.
                    GetFieldData = SourceOfFound & ""
                Case "Notes_Label"
                    If Notes.Trim.Length > 0 Then
                        ' Puts the heading and the trimmed notes on separate lines with CR LF.
                        ' Whitespace-only notes print nothing.
                        GetFieldData = BasicNotesLblValue & Chr(13) & Chr(10) & Notes.Trim
                    Else
                        GetFieldData = ""
                    End If

            End Select

            ' Any unknown tag reaches here with Nothing and is rejected, so callers learn of a
            ' misspelt tag instead of printing a blank.
            If GetFieldData Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return GetFieldData
        End Get
    End Property

End Class
