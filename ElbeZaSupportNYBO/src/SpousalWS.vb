' Holds one spousal-support worksheet: its notes, agreement flag and amount, custodial parent,
' child count and FICA flag, plus the plaintiff, defendant, basic info, child support, spousal
' support and warning objects that the constructor creates and wires to this worksheet. Setters
' mark the shared case manager dirty when a value changes. Outside loading, they also start
' follow-up work: resetting child-support parties, recalculating FICA, or telling the worksheet
' collection about a rename. A net-income change on either party reruns AfterLoadWS, which
' recomputes payor and receiver, FICA, spousal support and child-support parties, and then raises
' refresh notifications. SaveData writes a "worksheet" XML element through the manager's writer,
' and a three-string indexer turns report field tags into display strings.
Option Explicit On
Option Strict On
Imports ElbeZa.SupportNY.Common
Imports System.ComponentModel

''' <summary>
''' The IEditableObject members have empty bodies, so every setter applies its change immediately
''' and nothing is buffered for rollback.
''' </summary>
Public Class SpousalWS
   Implements IEditableObject
   Implements ISpousalWSXML
   Implements INotifyPropertyChanged
#Region " Event Decleration "

   ' because ws grid can't trigger this event
     Public Event AlertNeedRefresh()

#End Region

#Region " Data Member Decleration "

     Private WorksheetID_ As String = ""
     Private WorksheetName_ As String = ""
     Private Notes_ As String = ""
     Private IncomeNote_ As String = ""
     Private DeductionNote_ As String = ""
     Private MaintenanceNote_ As String = ""
     Private ArePartiesAgreed_ As Boolean = False
     Private WithEvents AgreedAmount_ As SupportNYNumericAmount
   ''' <summary>
   ''' Kept as the enum but exposed to the GUI as an Integer; NOT_SPECIFIED falls into the husband
   ''' or non-custodial branches wherever the code only tests for one custodian value.
   ''' </summary>
   Private CustodialParentIs_ As Common.CustodialParentIs = Common.CustodialParentIs.NOT_SPECIFIED
   ''' <summary>
   ''' Declared WithEvents so that NumOfChildren__AmountChanged can reset child-support parties
   ''' whenever the amount is set outside loading.
   ''' </summary>
   Private WithEvents NumOfChildren_ As SupportNYNumericAmount
   ''' <summary>
   ''' Starts True, so FICA deductions are recalculated by default until a caller turns the flag
   ''' off.
   ''' </summary>
   Private CalcFICAFlag_ As Boolean = True
     Private WithEvents BasicInfo_ As BasicInfo
     Private WithEvents ChildSupportBO_ As ChildSupport
     Private WithEvents SpousalSupportBO_ As SpousalSupport
     Private WithEvents PlaintiffBO_ As Plaintiff
     Private WithEvents DefendantBO_ As Defendant
     ''' <summary>
     ''' Receiver_ and Payor_ are only assigned by SetPayeePayor; both stay Nothing when both
     ''' parties' net incomes are zero.
     ''' </summary>
     Private Receiver_ As Party = Nothing
     Private Payor_ As Party = Nothing

     ''' <summary>
     ''' Reloaded through WarningReferesh whenever either party raises RefereshWorksheetWarning.
     ''' </summary>
     Private WithEvents WarningBO_ As SpousalWarningData

#End Region

#Region " Member Variable Declaration "

   ''' <summary>
   ''' Both references are set once by the constructor. Manager_ supplies LoadingData, the dirty
   ''' flag, the XML writer and the case-level party and general info used by the indexer.
   ''' </summary>
   Private SpouseWorksheets_ As SpousalWorksheets
   Private Manager_ As CaseManager

   ' This is added temoraroly for passing data into the report that cannot accept data fom the worksheet list
   ' This is really a ritro fix to the report. Any new report should use data from the worksheet list or
   'amny similar object directly.
   Public ParentList As SpousalWSsList
#End Region

#Region " Nested Classes Declaration "

   ' NOTE: If You change any values in the PartyAs enum, you must reflect these changes on the
   '          below case statement

   Friend Enum PartyAs
      ''' <summary>
      ''' The member names are compared as strings by GetMainPartyBO(String) and by the indexer, so
      ''' renaming a member changes which report tags are accepted. TP and OP depend on AttorneyFor
      ''' and PlaintiffIs; CP and NCP depend on the custodial parent and on non-majority children.
      ''' </summary>
      TP
      OP
      CP
      NCP

      ''' <summary>
      ''' PL and DE depend only on PlaintiffIs, while MO and FA map to the fixed wife and husband
      ''' records.
      ''' </summary>
      PL
      DE
      MO
      FA

   End Enum

#End Region

#Region " Constructor "

     ' the only one who knows how to create is spousal worksheets
   Friend Sub New(ByVal ID As String, ByVal SpouseWorksheets As SpousalWorksheets, ByVal Manager As CaseManager)

      ' The ID comes from the creator, and only Friend code can change it later through the
      ' WorksheetID setter.
      Me.WorksheetID_ = ID

      Me.SpouseWorksheets_ = SpouseWorksheets
      Me.Manager_ = Manager

      ' The default name is numbered one past the current list size: with two worksheets already
      ' listed this becomes "Worksheet 3", and with no list yet it becomes "Worksheet 1".
      If Me.SpouseWorksheets_.WorksheetsList Is Nothing Then
         Me.WorksheetName_ = "Worksheet 1"
      Else
         Me.WorksheetName_ = "Worksheet " & (Me.SpouseWorksheets_.WorksheetsList.Count + 1)
      End If


       ' I don't need to either pu here or create in case WS during this !
      
      Me.AgreedAmount_ = New SupportNYNumericAmount(Manager)

      Me.NumOfChildren_ = New SupportNYNumericAmount(Manager)

      ' The parties must exist before SetPayeePayor runs, because it reads both of their NetIncome
      ' values.
      Me.PlaintiffBO_ = New Plaintiff(Manager, Me)
         Me.DefendantBO_ = New Defendant(Manager, Me)

         ' Gives Payor_ and Receiver_ their initial values before the dependent objects below are
         ' created with a reference to this worksheet.
         SetPayeePayor()
      Me.BasicInfo_ = New BasicInfo(Manager, Me)
         Me.ChildSupportBO_ = New ChildSupport(Me.Manager_, Me)
      Me.SpousalSupportBO_ = New SpousalSupport(Me.Manager_, Me)
      ' Set once the child support exists, since a change outside loading recalculates it.
      Me.NumOfChildren_.Amount = 0

      ' Created last, after every part it might read from this worksheet already exists.
      Me.WarningBO_ = New SpousalWarningData(Manager, Me)

   End Sub

#End Region

#Region " Public Properties "

   ''' <summary>
   ''' Forwards the flag to the case manager and does nothing when there is no manager; other
   ''' members use Manager_ without this check.
   ''' </summary>
   Private WriteOnly Property MarkDirty() As Boolean
      Set(ByVal Value As Boolean)

         If Me.Manager_ IsNot Nothing Then
            Me.Manager_.MarkDirty = Value
         End If

      End Set
   End Property

   ''' <summary>
   ''' Raised only by the net-income handler, for the TempMaintenancePayor and
   ''' TempMaintenancePayorType names, and only when the manager is not loading.
   ''' </summary>
   Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

   Private Sub NotifyPropertyChanged(ByVal info As String)
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
   End Sub

   ' watch out: between the gui and the bo
   Public Property CustodialParentIs() As Integer
      Get
         Return CInt(Me.CustodialParentIs_)
      End Get
      Set(ByVal Value As Integer)
         Dim OldValue As Integer
         OldValue = CInt(Me.CustodialParentIs_)

         ' Only a real change marks the case dirty; assigning the current value does nothing.
         If OldValue <> Value Then
            Me.MarkDirty = True
            Me.CustodialParentIs_ = CType(Value, Common.CustodialParentIs)
            ' While loading, the child-support party reset is skipped here, and AfterLoadWS
            ' performs it later.
            If Not Manager_.LoadingData Then
               Me.ChildSupportBO_.ResetCSParties()
            End If

         End If
      End Set
   End Property

   ''' <summary>
   ''' Returns the live object, so callers change the count by setting its Amount, which raises
   ''' AmountChanged and is handled below.
   ''' </summary>
   Public ReadOnly Property NumOfChildren() As SupportNYNumericAmount
      Get
         Return Me.NumOfChildren_

      End Get
   End Property

   Public ReadOnly Property AgreedAmount() As SupportNYNumericAmount
      Get
         Return Me.AgreedAmount_
      End Get
   End Property

   Public Property WorksheetID() As String
      Get
         Return Me.WorksheetID_
      End Get
      Friend Set(ByVal Value As String)

         Me.WorksheetID_ = Value
      End Set
   End Property

   ''' <summary>
   ''' Renames are reported to the worksheet collection through OnSheetNameChanged only outside
   ''' loading, so loading saved names does not trigger that callback.
   ''' </summary>
   Public Property WorksheetName() As String
      Get
         Return Me.WorksheetName_
      End Get
      Set(ByVal Value As String)

         If Me.WorksheetName_ <> Value Then
            Me.WorksheetName_ = Value
            Me.MarkDirty = True

            If Me.Manager_.LoadingData = False Then
               Me.SpouseWorksheets_.OnSheetNameChanged()
            End If
         End If

      End Set
   End Property

   Public Property Notes() As String
      Get

         Return Me.Notes_
      End Get

      Set(ByVal Value As String)
         ' The four note setters below follow the same pattern: the case is marked dirty only when
         ' the new text differs from the stored text.
         If Me.Notes_ <> Value Then
            Me.MarkDirty = True
            Me.Notes_ = Value
         End If

      End Set
   End Property

   Public Property IncomeNote() As String
      Get

         Return Me.IncomeNote_
      End Get

      Set(ByVal Value As String)
         If Me.IncomeNote_ <> Value Then
            Me.MarkDirty = True
            Me.IncomeNote_ = Value
         End If

      End Set
   End Property

   Public Property DeductionNote() As String
      Get

         Return Me.DeductionNote_
      End Get

      Set(ByVal Value As String)
         If Me.DeductionNote_ <> Value Then
            Me.MarkDirty = True
            Me.DeductionNote_ = Value
         End If

      End Set
   End Property

   Public Property MaintenanceNote() As String
      Get

         Return Me.MaintenanceNote_
      End Get

      Set(ByVal Value As String)
         If Me.MaintenanceNote_ <> Value Then
            Me.MarkDirty = True
            Me.MaintenanceNote_ = Value
         End If

      End Set
   End Property

     ''' <summary>
     ''' Derived from Payor_ alone. Nothing gives NOT_SPECIFIED, a Plaintiff instance gives
     ''' Plaintiff, and any other payor is reported as Defendant. For example, net incomes of 0 and
     ''' 0 leave the payor unset, so the result is NOT_SPECIFIED.
     ''' </summary>
     Public ReadOnly Property TempMaintenancePayorType() As TempMaintenancePayorType
         Get
             Dim ReturnVal As TempMaintenancePayorType = TempMaintenancePayorType.NOT_SPECIFIED

             If Me.Payor_ IsNot Nothing Then
                 If TypeOf Me.Payor_ Is Plaintiff Then
                     ReturnVal = TempMaintenancePayorType.Plaintiff
                 Else
                     ReturnVal = TempMaintenancePayorType.Defendant
                 End If
             End If

             Return ReturnVal
         End Get

     End Property


   ''' <summary>
   ''' Returns the enum member's name, such as "Plaintiff" or "NOT_SPECIFIED", for binding and for
   ''' the notification raised with this property's name.
   ''' </summary>
   Public ReadOnly Property TempMaintenancePayor() As String
      Get
         Return Me.TempMaintenancePayorType().ToString()
      End Get
   End Property

    ''' <summary>
    ''' Decides which amount the indexer's "AgreedAmount" tag prints: the agreed amount, or the
    ''' default worksheet's temporary maintenance award.
    ''' </summary>
    Public Property ArePartiesAgreed() As Boolean
      Get

         Return Me.ArePartiesAgreed_
      End Get

      Set(ByVal Value As Boolean)
         If Me.ArePartiesAgreed_ <> Value Then
            Me.MarkDirty = True
            Me.ArePartiesAgreed_ = Value

         End If

      End Set
   End Property

    Public Property CalcFICAFlag() As Boolean
      Get
         Return Me.CalcFICAFlag_
      End Get

         Set(ByVal Value As Boolean)
         If Me.CalcFICAFlag_ <> Value Then
            Me.MarkDirty = True
            Me.CalcFICAFlag_ = Value

            ' FICA is recalculated right away only outside loading; after a load, AfterLoadWS
            ' calls CalculateFICATax.
            If Not Me.Manager_.LoadingData Then
               CalculateFICATax()
            End If


         End If

      End Set
   End Property

    ''' <summary>
    ''' Sums both parties' net incomes at each read, so 50000 and 30000 give 80000; nothing is
    ''' cached.
    ''' </summary>
    Public ReadOnly Property NetConbinedIncome() As Integer
      Get
         Dim ncombinedIncome As Integer

         ncombinedIncome = Me.Plaintiff.NetIncome + Me.Defendant.NetIncome

         Return ncombinedIncome
      End Get
   End Property

   Public ReadOnly Property Plaintiff() As Plaintiff
      Get
         Return Me.PlaintiffBO_
      End Get
   End Property

   Public ReadOnly Property Defendant() As Defendant
      Get
         Return Me.DefendantBO_
      End Get
   End Property


   Public ReadOnly Property WarningBO() As SpousalWarningData
      Get
         Return Me.WarningBO_
      End Get
   End Property

   Public ReadOnly Property BasicInfo() As BasicInfo
      Get
         Return Me.BasicInfo_
      End Get
   End Property

   Public ReadOnly Property ChildSupportBO() As ChildSupport
      Get
         Return Me.ChildSupportBO_
      End Get
   End Property

   Public ReadOnly Property SpousalSupportBO() As SpousalSupport
      Get
         Return Me.SpousalSupportBO_
      End Get
   End Property

   ''' <summary>
   ''' Payor and Receiver may be Nothing, and the indexer substitutes "$0" in that case.
   ''' </summary>
   Friend ReadOnly Property Payor() As Party
      Get
         Return Me.Payor_
      End Get
   End Property

   Friend ReadOnly Property Receiver() As Party
      Get
         Return Me.Receiver_
      End Get
   End Property

#End Region

#Region " Public Methods "

    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
   End Sub

   Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
   End Sub

   Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit

   End Sub

#End Region

#Region " Methods Declaration "

   ''' <summary>
   ''' Both roles are cleared first, so if both net incomes are zero the roles stay Nothing instead
   ''' of keeping the previous assignment.
   ''' </summary>
   Private Sub SetPayeePayor()

      Receiver_ = Nothing
      Payor_ = Nothing

      Dim Plaintiff, Def As Integer

      Plaintiff = Me.Plaintiff.NetIncome
      Def = Me.Defendant.NetIncome

      ' The Or operator evaluates both comparisons, and any nonzero income, including a negative
      ' one, enters the assignment.
      If Plaintiff <> 0 Or Def <> 0 Then
             ' A tie makes the plaintiff the payor. Otherwise the larger income pays: plaintiff
             ' 40000 and defendant 60000 make the defendant the payor and the plaintiff the
             ' receiver.
             If (Plaintiff = Def) Then
                 Payor_ = Me.Plaintiff
                 Receiver_ = Me.Defendant
             ElseIf Plaintiff > Def Then
                 Payor_ = Me.Plaintiff
                 Receiver_ = Me.Defendant
             Else
                 Payor_ = Me.Defendant
                 Receiver_ = Me.Plaintiff
             End If

         End If

   End Sub

   ''' <summary>
   ''' The Static flag persists per worksheet instance across calls, so a call that arrives while a
   ''' calculation is already running in this worksheet returns without recalculating.
   ''' </summary>
   Private Sub CalculateFICATax()

      Static Calculating As Boolean = False


      Try
         If Not Calculating Then
            Calculating = True

            ' The LoadingData test is repeated here, so callers such as AfterLoadWS also skip FICA
            ' while the manager is loading. The And operator evaluates both operands.
            If Me.CalcFICAFlag_ And Not Me.Manager_.LoadingData Then
               With Me.PlaintiffBO_
                  ' Each party's FICA deduction is computed from that party's own spousal income
                  ' total.
                  .SpousalDeduction.CalculateFICA(.SpousalIncome.Total)
               End With
               With Me.DefendantBO_
                  .SpousalDeduction.CalculateFICA(.SpousalIncome.Total)
               End With
            End If

            Calculating = False
         End If
      Catch ex As Exception
         Calculating = False
         Throw

      End Try

   End Sub

   ''' <summary>
   ''' Runs after a load and also on every net-income change. The order is: payor and receiver, then
   ''' FICA deductions, then the spousal-support calculation, and finally the child-support party
   ''' reset.
   ''' </summary>
   Friend Sub AfterLoadWS()
         SetPayeePayor()
         CalculateFICATax()
         Me.SpousalSupportBO_.CalculateAll()
         Me.ChildSupportBO_.ResetCSParties()

   End Sub
#End Region

#Region " Event Calls On Principles "

   ''' <summary>
   ''' One handler serves both parties' net-income events. AlertNeedRefresh is raised even while
   ''' loading, unlike the two property notifications before it.
   ''' </summary>
   Private Sub PlaintiffBO__OnNetIncomeChanged() Handles PlaintiffBO_.OnNetIncomeChanged, DefendantBO_.OnNetIncomeChanged

         Me.AfterLoadWS()
         If Not Me.Manager_.LoadingData Then NotifyPropertyChanged("TempMaintenancePayor")
         If Not Me.Manager_.LoadingData Then NotifyPropertyChanged("TempMaintenancePayorType")

         ' Also the NotifyPropertyChanged is not working !
         RaiseEvent AlertNeedRefresh()


   End Sub

   ''' <summary>
   ''' Either party can request a warning refresh, and both requests reload the same warning data.
   ''' </summary>
   Private Sub WarningReferesh() Handles PlaintiffBO_.RefereshWorksheetWarning, DefendantBO_.RefereshWorksheetWarning
      Me.WarningBO_.LoadData()
   End Sub

   ''' <summary>
   ''' Skipped while loading, which includes the constructor's initial zero assignment when the
   ''' manager reports LoadingData as True.
   ''' </summary>
   Private Sub NumOfChildren__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumOfChildren_.AmountChanged


             If Not Me.Manager_.LoadingData Then Me.ChildSupportBO_.ResetCSParties()

   End Sub

   Private Sub BasicInfo__DefaultWSChanged(ByVal Value As Boolean) Handles BasicInfo_.DefaultWSChanged
     
   End Sub

#End Region

#Region " Import / Save Data To BO "

   ''' <summary>
   ''' Copies the values through the public setters, so each differing value marks the case dirty
   ''' and, outside loading, triggers the same recalculations as a user edit.
   ''' </summary>
   Private Sub ImportData(ByVal CurWorkSheetBO As SpousalWS)
      With CurWorkSheetBO

         Me.Notes = .Notes
         Me.IncomeNote = .IncomeNote
         Me.DeductionNote = .DeductionNote
         Me.MaintenanceNote = .MaintenanceNote
         Me.ArePartiesAgreed = .ArePartiesAgreed
         Me.AgreedAmount.Amount = .AgreedAmount.Amount
         Me.CustodialParentIs = .CustodialParentIs
         Me.NumOfChildren.Amount = .NumOfChildren.Amount
         Me.CalcFICAFlag = .CalcFICAFlag

         ' The party data is copied before the child-support data. BasicInfo, spousal support and
         ' warnings are not copied and keep what this worksheet created.
         Me.Plaintiff.ImportData(.Plaintiff)
         Me.Defendant.ImportData(.Defendant)
         Me.ChildSupportBO.ImportData(.ChildSupportBO)

             ' spousal data is not changeable
            
         ' Warning is not changeable


     End With
   End Sub

   ''' <summary>
   ''' Writes one "worksheet" element through the manager's shared writer. Each scalar is written as
   ''' a string attribute; for example, CStr of a Boolean gives "True" or "False".
   ''' </summary>
   Friend Sub SaveData()
      With Me.Manager_.TextWriter

         .WriteStartElement("worksheet")
         .WriteAttributeString("name", Me.WorksheetName)
         .WriteAttributeString("worksheet_id", Me.WorksheetID)

         ' All the plain attributes are written before the party and sub-object saves; with an
         ' XmlWriter, attributes can only be added while the start tag is still open.
         .WriteAttributeString("Notes", Me.Notes)
         .WriteAttributeString("IncomeNote", Me.IncomeNote)
         .WriteAttributeString("DeductionNote", Me.DeductionNote)
         .WriteAttributeString("MaintenanceNote", Me.MaintenanceNote)

         .WriteAttributeString("PartiesAgreed", CStr(Me.ArePartiesAgreed))

         Me.AgreedAmount_.SaveAttribute("AgreedAmount")
         ' The custodial parent is stored as its integer value, not its enum name.
         .WriteAttributeString("Custodial_Parent_Is", CStr(Me.CustodialParentIs))

         Me.NumOfChildren.SaveAttribute("num_children")
         .WriteAttributeString("FicaFlag", CStr(Me.CalcFICAFlag_))

         ' Each party is saved under the name "Plaintiff" or "Defendant". Spousal support and
         ' warnings are not written by this method.
         Me.Plaintiff.Save("Plaintiff")
         Me.Defendant.Save("Defendant")

         Me.BasicInfo.SaveData()
         Me.ChildSupportBO_.SaveData()

         ' warning boes are not editable.


         .WriteEndElement()
     End With

      End Sub

   ''' <summary>
   ''' Interface entry point that simply delegates to the Friend SaveData.
   ''' </summary>
   Private Sub ISpousalWSXML_SaveData() Implements ISpousalWSXML.SaveData
      Me.SaveData()
   End Sub

#End Region

#Region " Copy WorkSheet Data "
   ' The worksheet is loading data
   ' NOTE: This method need a new worksheet BO to be created first
   Public Sub CopyCurrentWorkSheetData(ByVal CurWorkSheetBO As SpousalWS)

      ' A public wrapper around ImportData; the target worksheet must already be constructed,
      ' because it copies into the objects that the constructor made.
      ImportData(CurWorkSheetBO)

   End Sub


#End Region

#Region " Public FieldData Indexer "

   ''' <summary>
   ''' Maps a tag string such as "PL" to the matching PartyAs member and defers to the enum
   ''' overload. A string that matches no member returns Nothing.
   ''' </summary>
   Private Function GetMainPartyBO(ByVal PartyType As String) As MainParty
      Dim PartyBO As MainParty = Nothing


      Select Case PartyType

         Case PartyAs.TP.ToString

            PartyBO = GetMainPartyBO(PartyAs.TP)
            Exit Select
         Case PartyAs.OP.ToString
            PartyBO = GetMainPartyBO(PartyAs.OP)
            Exit Select
         Case PartyAs.CP.ToString
            PartyBO = GetMainPartyBO(PartyAs.CP)
            Exit Select
         Case PartyAs.NCP.ToString

            PartyBO = GetMainPartyBO(PartyAs.NCP)
            Exit Select

         Case PartyAs.PL.ToString
            PartyBO = GetMainPartyBO(PartyAs.PL)
            Exit Select

         Case PartyAs.DE.ToString
            PartyBO = GetMainPartyBO(PartyAs.DE)
            Exit Select
         Case PartyAs.MO.ToString
            PartyBO = GetMainPartyBO(PartyAs.MO)
            Exit Select
         Case PartyAs.FA.ToString
            PartyBO = GetMainPartyBO(PartyAs.FA)
            Exit Select


      End Select

      Return PartyBO

   End Function

   ''' <summary>
   ''' Resolves a role to the wife or husband record held by the case manager. Roles whose inputs
   ''' are unset, such as an unmatched AttorneyFor or PlaintiffIs value, return Nothing.
   ''' </summary>
   Private Function GetMainPartyBO(ByVal PartyType As PartyAs) As MainParty
      Dim PartyBO As MainParty = Nothing

      Select Case PartyType

         Case PartyAs.TP

            ' For TP, if AttorneyFor is Plaintiff or Atty_for_Both, the plaintiff's record is
            ' returned; if it is Defendant, the defendant's record is returned. For example,
            ' AttorneyFor Defendant with PlaintiffIs PL_Wife gives HusbandInfoBO.
            If Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Plaintiff Or Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Atty_for_Both Then
               If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                  PartyBO = Me.Manager_.WifeInfoBO
               ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
                  PartyBO = Me.Manager_.HusbandInfoBO
               End If

            ElseIf Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Defendant Then
               If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                  PartyBO = Me.Manager_.HusbandInfoBO
               ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
                  PartyBO = Me.Manager_.WifeInfoBO
               End If

            End If
            Exit Select

         Case PartyAs.OP

            ' OP is the mirror image of TP and returns the other spouse under each of the same
            ' conditions.
            If Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Plaintiff Or Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Atty_for_Both Then
               If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                  PartyBO = Me.Manager_.HusbandInfoBO
               ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
                  PartyBO = Me.Manager_.WifeInfoBO
               End If

            ElseIf Me.Manager_.GeneralInfoBO.AttorneyFor = AttorneyFor.Defendant Then
               If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                  PartyBO = Me.Manager_.WifeInfoBO

               ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
                  PartyBO = Me.Manager_.HusbandInfoBO

               End If

            End If
            Exit Select

         Case PartyAs.CP


            ' see if there is a non-majority
            Dim NonMajorityChildData As DataView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
            ' CP resolves only when at least one non-majority child exists; otherwise it returns
            ' Nothing. Any custodial value other than Wife_is_Custodian, including NOT_SPECIFIED,
            ' selects the husband.
            If NonMajorityChildData.Count > 0 Then
               If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                  PartyBO = Me.Manager_.WifeInfoBO
               Else
                  PartyBO = Me.Manager_.HusbandInfoBO

               End If
            End If
            Exit Select

         Case PartyAs.NCP

            Dim NonMajorityChildData As DataView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
            ' NCP is the mirror image of CP, with the same non-majority-child requirement.
            If NonMajorityChildData.Count > 0 Then
               If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                  PartyBO = Me.Manager_.HusbandInfoBO
               Else
                  PartyBO = Me.Manager_.WifeInfoBO

               End If
            End If
            Exit Select

         Case PartyAs.PL
            If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
               PartyBO = Me.Manager_.WifeInfoBO
            ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
               PartyBO = Me.Manager_.HusbandInfoBO
            End If
            Exit Select
         Case PartyAs.DE
            If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
               PartyBO = Me.Manager_.HusbandInfoBO
            ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
               PartyBO = Me.Manager_.WifeInfoBO
            End If
            Exit Select
         Case PartyAs.MO
            PartyBO = Me.Manager_.WifeInfoBO
            Exit Select
         Case PartyAs.FA
            PartyBO = Me.Manager_.HusbandInfoBO
            Exit Select


      End Select

      Return PartyBO

   End Function

   ' Used by reports Only
   Default Public ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
      Get
         ' here also we have a problem with the values for the reports?
         ' Notes has to be Enclosed ???

         Dim FieldData As String = Nothing
         ' FieldData stays Nothing for every unmatched tag and is turned into an exception at the
         ' end. Matched branches assign a string, sometimes "" or a single space.
         Dim PartyBO As MainParty = Nothing
         Dim ChildView As DataView

         ' SubObjName1 chooses the source: a PartyAs name, "P" or "D" for this worksheet's
         ' parties, "Payor" or "Payee" for the income-based roles, or "" for worksheet-level
         ' fields.
         Select Case SubObjName1
            Case PartyAs.TP.ToString, _
            PartyAs.OP.ToString, _
            PartyAs.MO.ToString, PartyAs.FA.ToString, _
            PartyAs.PL.ToString, PartyAs.DE.ToString, _
            PartyAs.CP.ToString, PartyAs.NCP.ToString
               ' An unresolved party gives "" instead of an error, but if the party's own lookup
               ' returns Nothing, the check at the end still throws.
               PartyBO = Me.GetMainPartyBO(SubObjName1)
               FieldData = ""
               If Not PartyBO Is Nothing Then
                  FieldData = PartyBO.GetFieldData(SubObjName2, FieldName)
               End If

            ' I just wrote that Custodial and container and Safety boxes for Both plaintiff and Defendnat
            ' tests does not know anything about what party this question is for ??


            Case "P"
               'this case is that the old model passes interigoatries to sub object that is why it not P.P
               FieldData = Me.Plaintiff.GetFieldData(SubObjName2, FieldName)

            Case "D"
               FieldData = Me.Defendant.GetFieldData(SubObjName2, FieldName)

            ' "$0" is returned when no payor exists, which happens when both net incomes are zero.
            Case "Payor"
               If Not Me.Payor Is Nothing Then
                  FieldData = Me.Payor.GetFieldData(SubObjName2, FieldName)
               Else
                  FieldData = "$0"
               End If

            Case "Payee"
               If Not Me.Receiver Is Nothing Then
                  FieldData = Me.Receiver.GetFieldData(SubObjName2, FieldName)
               Else
                  FieldData = "$0"
               End If

            ' With no qualifier, FieldName alone decides the value, and an unknown name falls
            ' through to the exception.
            Case ""

               ' here we have some fields with no object qualifers and means that it is for plaintiff or defendnat

               Select Case FieldName
                  ' Answers whether the plaintiff is custodial. The "CP"/"NCP" and
                  ' "Custodial"/"Non-Custodial" strings follow the custodial parent, and chkPL_C
                  ' is "True" only when the plaintiff is custodian and non-majority children
                  ' exist. For example, PL_Husb with Husb_is_Custodian and two non-majority
                  ' children gives "True".
                  Case "PlaintiffIsCPNCP", "PL_CorNC", "chkPL_C"

                     If FieldName = "chkPL_C" Then
                        ' These defaults remain when PlaintiffIs matches neither spouse: "False"
                        ' for the checkbox tag and "" for the others.
                        FieldData = CType(False, String)
                     Else
                        FieldData = ""

                     End If

                     If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                        If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                           FieldData = "CP"
                           If FieldName = "PL_CorNC" Then FieldData = "Custodial"
                           If FieldName = "chkPL_C" Then
                              ChildView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
                              FieldData = CStr(ChildView.Count > 0)
                           End If
                        Else
                           FieldData = "NCP"
                           If FieldName = "PL_CorNC" Then FieldData = "Non-Custodial"
                           If FieldName = "chkPL_C" Then FieldData = CStr(False)
                        End If
                     ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then
                        If Me.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                           FieldData = "CP"
                           If FieldName = "PL_CorNC" Then FieldData = "Custodial"

                           If FieldName = "chkPL_C" Then
                              ChildView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
                              FieldData = CStr(ChildView.Count > 0)


                           End If
                        Else
                           FieldData = "NCP"
                           If FieldName = "PL_CorNC" Then FieldData = "Non-Custodial"
                           If FieldName = "chkPL_C" Then FieldData = CStr(False)
                        End If
                     End If
                     Exit Select
                  ' Mirrors the plaintiff case for the defendant: the defendant is custodial
                  ' exactly when the plaintiff is not.
                  Case "DefendantIsCPNCP", "DE_CorNC", "chkDE_C"

                     If FieldName = "chkDE_C" Then
                        FieldData = CType(False, String)
                     Else
                        FieldData = ""

                     End If
                     If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then
                        If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                           FieldData = "NCP"
                           If FieldName = "DE_CorNC" Then FieldData = "Non-Custodial"
                           If FieldName = "chkDE_C" Then FieldData = CStr(False)
                        Else
                           FieldData = "CP"
                           If FieldName = "DE_CorNC" Then FieldData = "Custodial"

                           If FieldName = "chkDE_C" Then
                              ChildView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
                              FieldData = CStr(ChildView.Count > 0)
                           End If
                        End If

                     ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then

                        If Me.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                           FieldData = "NCP"
                           If FieldName = "DE_CorNC" Then FieldData = "Non-Custodial"
                           If FieldName = "chkDE_C" Then FieldData = CStr(False)
                        Else
                           FieldData = "CP"
                           If FieldName = "DE_CorNC" Then FieldData = "Custodial"
                           If FieldName = "chkDE_C" Then
                              ChildView = Me.Manager_.ChildrenBO.GetDataView(ChildParty.NonMaj)
                              FieldData = CStr(ChildView.Count > 0)
                           End If
                        End If


                     End If
                     Exit Select

                     ' Returns the final basic child-support amount only when the plaintiff is
                     ' non-custodial, and "" otherwise. For example, PL_Wife with
                     ' Husb_is_Custodian returns the amount.
                     Case "PlaintiffBCSAmt" ' special tags for Report...
                         ' Any change to reflect the proper value for this, you must update the same code in basic Info too

                         FieldData = ""

                         If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then

                             If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                                 FieldData = ""
                             Else
                                 FieldData = Me.ChildSupportBO.GetFieldData("", "", "FinalBasicCSAmt")
                             End If


                         ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then

                             If Me.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                                 FieldData = ""
                             Else
                                 FieldData = Me.ChildSupportBO.GetFieldData("", "", "FinalBasicCSAmt")
                             End If

                         End If
                     Exit Select

                     ' Returns the amount only when the defendant is non-custodial, meaning the
                     ' plaintiff is the custodian.
                     Case "DefendantBCSAmt" ' special tags for the Report
                         ' Any change to reflect the proper value for this, you must update the same code in basic Info too

                         FieldData = ""

                         If Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Wife Then

                             If Me.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                                 FieldData = Me.ChildSupportBO.GetFieldData("", "", "FinalBasicCSAmt")
                             Else
                                 FieldData = ""

                             End If

                         ElseIf Me.Manager_.GeneralInfoBO.PlaintiffIs = PlaintiffIs.PL_Husb Then

                             If Me.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                                 FieldData = Me.ChildSupportBO.GetFieldData("", "", "FinalBasicCSAmt")
                             Else
                                 FieldData = ""
                             End If

                         End If
                     Exit Select

                  ' The child count comes from this worksheet's own amount, not from the case's
                  ' children list.
                  Case "ChildrenInWS"

                     FieldData = CStr(Me.NumOfChildren.GetAmount)

                  Case "chkArePartiesAgreed"

                     FieldData = CStr(Me.ArePartiesAgreed)
                  Case "AgreedAmount"

                     ' When the parties have not agreed, the award comes from the default
                     ' worksheet, not from this one, and is formatted with a dollar sign and
                     ' thousands separators: 12345 prints as "$12,345".
                     If ArePartiesAgreed Then
                        FieldData = Me.AgreedAmount.GetPrintAmount
                     Else
                        FieldData = Format(Manager_.SpousalWorksheets.WorksheetsList.GetDefaultWorkSheet().SpousalSupportBO.TemporaryMaintenanceSupportAward, "$#,##0;($-#,##0)")
                     End If
                  ' Shows this worksheet's temporary maintenance award only when the plaintiff is
                  ' the payor, and "" otherwise.
                  Case "PlaintiffTempMaintAmt"
                     FieldData = ""
                     If Me.TempMaintenancePayorType = TempMaintenancePayorType.Plaintiff Then
                        FieldData = Me.SpousalSupportBO.GetFieldData("", "", "TempMainSpousalSupAward")
                     End If

                  ' Shows the award only when the defendant is the payor, and "" otherwise.
                  Case "DefendantTempMaintAmt"
                     FieldData = ""
                     If Me.TempMaintenancePayorType = TempMaintenancePayorType.Defendant Then
                        FieldData = Me.SpousalSupportBO.GetFieldData("", "", "TempMainSpousalSupAward")
                     End If

                  ' An unset payor prints a single space.
                  Case "TempMaintenancePayorType"

                     Select Case Me.TempMaintenancePayorType
                        Case TempMaintenancePayorType.Plaintiff
                           FieldData = "Plaintiff"

                        Case TempMaintenancePayorType.Defendant

                           FieldData = "Defendant"

                        Case Else
                           FieldData = " "

                     End Select

                  ' The payee is the opposite party to the payor, and an unset payor again prints
                  ' a single space.
                  Case "TempMaintenancePayeeType"

                     Select Case Me.TempMaintenancePayorType
                        Case TempMaintenancePayorType.Plaintiff
                           FieldData = "Defendant"

                        Case TempMaintenancePayorType.Defendant
                           FieldData = "Plaintiff"

                        Case Else
                           FieldData = " "

                     End Select

               End Select

         End Select

         ' Reached with Nothing for any unknown qualifier, any unknown unqualified field name, or
         ' a sub-object lookup that returned Nothing.
         If FieldData Is Nothing Then
            Throw New Exception(FieldName & " Not a valid field tag.")
         End If

         Return FieldData

      End Get
   End Property

#End Region
End Class
