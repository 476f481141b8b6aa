''' <summary>
''' Opens a stored HUD file, checks it, and fills the case held by CaseManager from its XML, using a
''' loader chosen by the file's version number. LoadFile calls FileSecurity.Security.secureRead on
''' the path and then loads that same path as XML. It reads versionNumber and FileType from the HUD
''' element under the valdalor root, then builds the matching loader and calls its Load, which walks
''' the groups in a fixed order. Each VerNNN class extends BaseHudRefFile, and its private loaders
''' run the base loader for a group before reading the extra attributes that version carries.
''' secureWrite runs in Finally whenever secureRead has returned, whether the load succeeded or not.
''' </summary>
Public Class HudRefReader

#Region " Constants "
    ''' <summary>
    ''' Values match the text of the versionNumber attribute, and LoadFile converts that text to
    ''' this enum before dispatching on it. A number with no member here, for example 350, still
    ''' converts without error and falls to Case Else.
    ''' </summary>
    Public Enum FileVersions As Integer
        v300 = 300
        v301 = 301
        v302 = 302
        v303 = 303
        v400 = 400
        v500 = 500
        v600 = 600
        ''' <summary>
        ''' CurrentVersion has the same value 600 as v600, so it is an alias and not a separate
        ''' case. A new format needs a new member, a loader class, a Case in LoadFile, and this
        ''' value moved.
        ''' </summary>
        CurrentVersion = 600
    End Enum
#End Region

#Region " Class Variables "
    ''' <summary>
    ''' Set once by the constructor. It is handed to every version loader and supplies the expected
    ''' file type for the FileType check.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Holds the loader for the file most recently opened, and is replaced on each LoadFile that
    ''' gets past the version dispatch.
    ''' </summary>
    Private FileVerBO_ As BaseHudRefFile
#End Region

#Region " Constructors "
    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager

    End Sub
#End Region

#Region " Friend Methods "

#Region " Load File "
    ''' <summary>
    ''' KeyValue is only passed through to secureRead and secureWrite. A Nothing FileName throws
    ''' from Trim inside the Try, so the caller sees Error Reading File. and no Security call is
    ''' made.
    ''' </summary>
    Friend Sub LoadFile(ByVal FileName As String, ByVal KeyValue As String)
        Dim XmlDoc As Xml.XmlDocument
        Dim FileNode, HudNode As Xml.XmlNode
        Dim FileVersion As FileVersions = FileVersions.v600
        FileNode = Nothing
        HudNode = Nothing
        XmlDoc = Nothing
        Dim sec As FileSecurity.Security = Nothing

        ' Guards the Finally block so that secureWrite runs only when secureRead returned without
        ' throwing. A read that failed or was skipped never leads to a write.
        Dim fileWasRead As Boolean = False
        Try
            ' A blank or whitespace-only name skips everything, so the call returns quietly with
            ' no loader built and no Security calls made.
            If FileName.Trim.Length > 0 Then

                sec = New FileSecurity.Security

                'Reads the file from the hard disk to a memory stream and decrypt
                '==============================================================
                sec.secureRead(FileName.Trim, KeyValue)
                '==============================================================

                fileWasRead = True


                XmlDoc = New Xml.XmlDocument
                ' Reads the same trimmed path that secureRead was given, so it has to stay after
                ' that call and before the secureWrite in Finally.
                XmlDoc.Load(FileName.Trim)
                ' If the root element is not valdalor, FileNode is Nothing and the next line
                ' throws. That is reported as "Error Reading File."
                FileNode = XmlDoc.SelectSingleNode("valdalor")
                HudNode = FileNode.SelectSingleNode("HUD")

                If HudNode IsNot Nothing Then
                    ' versionNumber is required, because a missing attribute makes .Value throw on
                    ' Nothing. Text such as "301" converts to v301, while non-numeric text throws
                    ' InvalidCastException. Both failures end in the general Catch below as Error
                    ' Reading File.
                    FileVersion = CType(HudNode.Attributes.GetNamedItem("versionNumber").Value, FileVersions)
                    'Check File Type
                    Try
                        ' A missing or non-numeric FileType attribute throws here. The inner Catch
                        ' replaces any exception raised in this block with the invalid-version
                        ' message.
                        Dim FileType As Constants.FileType = CType(HudNode.Attributes.GetNamedItem("FileType").Value, Constants.FileType)
                        If FileType <> CaseManager_.LoadedFileType Then
                            Throw New Exception(FileName + " is not a " + CaseManager_.LoadedFileType.ToString + " file.")
                        End If
                    Catch ex As Exception
                        Throw New Exception("Invalid file version. File can not be opened in HUD3.0 program.")
                    End Try


                    ' Each supported version number maps to its own loader class. CurrentVersion
                    ' matches the v600 case because it has the same value.
                    Select Case FileVersion
                        Case FileVersions.v300
                            FileVerBO_ = New Ver300(CaseManager_, FileName)
                        Case FileVersions.v301
                            FileVerBO_ = New Ver301(CaseManager_, FileName)
                        Case FileVersions.v302
                            FileVerBO_ = New Ver302(CaseManager_, FileName)
                        Case FileVersions.v303
                            FileVerBO_ = New Ver303(CaseManager_, FileName)
                        Case FileVersions.v400
                            FileVerBO_ = New Ver400(CaseManager_, FileName)
                        Case FileVersions.v500
                            FileVerBO_ = New Ver500(CaseManager_, FileName)
                        Case FileVersions.v600
                            FileVerBO_ = New Ver600(CaseManager_, FileName)
                        Case Else
                            ' Reached for converted numbers that have no member, such as 350, as
                            ' well as for members with no Case.
                            Throw New Exception("Invalid file version. File can not be opened in HUD5.0 program.")
                    End Select
                    'Load the file
                    FileVerBO_.Load()
                Else
                    ' A file with no HUD element under valdalor is reported as an invalid
                    ' version.
                    Throw New Exception("Invalid file version. File can not be opened in HUD5.0 program.")
                End If
            End If

        Catch ioEx As IO.IOException
            ' IOException must be caught before Exception, or the general handler would take
            ' it. FileNotFoundException and DirectoryNotFoundException also derive from
            ' IOException, so a missing file gets its own message here too.
            Throw New Exception(FileName + " could not be opened: " + ioEx.Message, ioEx)
        Catch ex As Exception
            ' Every non-IO failure, including the version and file-type messages above and any
            ' exception from the loader's Load, is rewrapped with the Error Reading File. prefix
            ' and a line break. Only its message is carried into the new exception.
            Dim errMessage As String = "Error Reading File." + vbCrLf + ex.Message
            Throw New Exception(errMessage)
        Finally

            'encrypt the file
            '============================================================
            If fileWasRead Then
                ' Runs after success and failure alike, once secureRead has returned. An exception
                ' from secureWrite itself replaces any exception already leaving the Try.
                sec.secureWrite(FileName.Trim, KeyValue)
            End If

            '============================================================

        End Try
    End Sub
#End Region


#End Region

End Class

#Region " V300 "
''' <summary>
''' Reads version 300 files: the base loaders plus extra handling for the 800, 1200 and 1300 groups.
''' Its Load does not call LoadSetOffs or LoadMiscItems, which Ver302 and later add.
''' </summary>
Public Class Ver300

    Inherits BaseHudRefFile

    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)

    End Sub

#Region " Friend Methods "

    ''' <summary>
    ''' Calls to Load800Group, Load1200Group and Load1300Group bind to this class's private methods,
    ''' because those hide the base members of the same name. Every other call goes to
    ''' BaseHudRefFile.
    ''' </summary>
    Friend Overrides Sub Load()

        LoadMainNode()
        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
        LoadPropertyGroup()
        LoadSettlementAgentGroup()
        Load100Group()
        Load200Group()
        Load400Group()
        Load500Group()
        Load700Group()
        Load800Group()
        Load900Group()
        Load1000Group()
        Load1100Group()
        Load1200Group()
        Load1300Group()
        Load1400Group()
        Load1500Group()
        Load1600Group()
        LoadTaxProration()
        LoadGFE()
        LoadLoanTerm()
        LoadStateCharges()
        LoadLedger()
        Load1099s()

    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Runs the base 800 loader first. Then, only for Purchase files, it copies the More child of
    ''' n800 into Group800.More; files of any other type get nothing extra here.
    ''' </summary>
    Private Sub Load800Group()
        MyBase.Load800Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ' Each private loader finds HUD again from XmlDoc instead of sharing a node. If the
        ' valdalor root is missing, the next line throws NullReferenceException.
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n800Node As Xml.XmlNode = HudNode.SelectSingleNode("n800")
        If n800Node IsNot Nothing Then
            Dim L800 As grp800 = Manager.PurchaseBO.Group800
            If Manager.PurchaseBO.LoadedFileType = Constants.FileType.Purchase Then
                ElementNode = n800Node.SelectSingleNode("More")
                LoadMoreData(L800.More, ElementNode)
            End If
            L800 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' When n1200 exists, both n1206 and n1207 must exist too, each with description, amount, net,
    ''' sellerFund and IncludeTo attributes. A missing one throws NullReferenceException, which
    ''' LoadFile reports as Error Reading File.
    ''' </summary>
    Private Sub Load1200Group()
        MyBase.Load1200Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LINE 1200 NODE
        Dim ElementNode, ElementNode1 As Xml.XmlNode

        Dim n1200Node As Xml.XmlNode = HudNode.SelectSingleNode("n1200")
        If n1200Node IsNot Nothing Then
            ElementNode = n1200Node.SelectSingleNode("n1206")
            ElementNode1 = n1200Node.SelectSingleNode("n1207")

            Dim L1200 As grp1200 = Manager.PurchaseBO.Group1200
            ' Line6 takes n1206 and Line7 takes n1207. In both, amount goes to BorrowerAmt and
            ' sellerFund goes to SellerAmt.
            L1200.Line6.Description = ElementNode.Attributes.GetNamedItem("description").Value
            L1200.Line6.BorrowerAmt = ElementNode.Attributes.GetNamedItem("amount").Value
            L1200.Line6.Net = ElementNode.Attributes.GetNamedItem("net").Value
            L1200.Line6.SellerAmt = ElementNode.Attributes.GetNamedItem("sellerFund").Value
            L1200.L6IncludeTo = ElementNode.Attributes.GetNamedItem("IncludeTo").Value

            L1200.Line7.Description = ElementNode1.Attributes.GetNamedItem("description").Value
            L1200.Line7.BorrowerAmt = ElementNode1.Attributes.GetNamedItem("amount").Value
            L1200.Line7.Net = ElementNode1.Attributes.GetNamedItem("net").Value
            L1200.Line7.SellerAmt = ElementNode1.Attributes.GetNamedItem("sellerFund").Value
            L1200.L7IncludeTo = ElementNode1.Attributes.GetNamedItem("IncludeTo").Value

            L1200 = Nothing
        End If


    End Sub

    ''' <summary>
    ''' This version reads only one extra 1300 line, n1306. For Refinance files it goes into Line8
    ''' and otherwise into Line6. Ver301 and later read n1306, n1307 and n1308 into Line6, Line7 and
    ''' Line8.
    ''' </summary>
    Private Sub Load1300Group()
        MyBase.Load1300Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        Dim n1300Node As Xml.XmlNode
        Dim ElementNode As Xml.XmlNode
        n1300Node = HudNode.SelectSingleNode("n1300")
        If n1300Node IsNot Nothing Then
            Dim G1300 As grp1300 = Manager.PurchaseBO.Group1300
            If Manager.PurchaseBO.LoadedFileType = Constants.FileType.Refinance Then
                LoadDescPayorNetBorrowerSellerNode(G1300.Line8, n1300Node, "n1306", True)
            Else
                LoadDescPayorNetBorrowerSellerNode(G1300.Line6, n1300Node, "n1306", True)
            End If

            ' More is read for every file type, unlike the Purchase-only More in Load800Group.
            ElementNode = n1300Node.SelectSingleNode("More")
            LoadMoreData(G1300.More, ElementNode)
            G1300 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The category depends on toleranceType alone. GFERowNode is part of the overridden signature
    ''' but is not read.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As Xml.XmlNode,
                                                   ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Return grpGFE.GetTolCategory(toleranceType)
    End Function

    ''' <summary>
    ''' Returns the text of the DocRTF attribute, and a node without that attribute throws on
    ''' Nothing.Value.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As Xml.XmlNode) As String
        Return (DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function

#End Region

End Class
#End Region

#Region " V301 "
''' <summary>
''' Reads version 301 files in the same group order as Ver300. It supplies its own 700, 800, 1100,
''' 1200, 1300 and 1400 loaders to read attributes that appear from this version on.
''' </summary>
Public Class Ver301

    Inherits BaseHudRefFile

    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)

    End Sub

#Region " Friend Methods "

    ''' <summary>
    ''' Calls to Load700Group, Load800Group and Load1100Group through Load1400Group bind to the
    ''' private methods below, and the rest go to BaseHudRefFile.
    ''' </summary>
    Friend Overrides Sub Load()

        LoadMainNode()
        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
        LoadPropertyGroup()
        LoadSettlementAgentGroup()
        Load100Group()
        Load200Group()
        Load400Group()
        Load500Group()
        Load700Group()
        Load800Group()
        Load900Group()
        Load1000Group()
        Load1100Group()
        Load1200Group()
        Load1300Group()
        Load1400Group()
        Load1500Group()
        Load1600Group()
        LoadTaxProration()
        LoadGFE()
        LoadLoanTerm()
        LoadStateCharges()
        LoadLedger()
        Load1099s()

    End Sub

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Sets Percentage701 from the Broker701Pct attribute of n700/price. When n700 exists, both the
    ''' price child and that attribute are required, or a NullReferenceException reaches LoadFile.
    ''' </summary>
    Private Sub Load700Group()
        MyBase.Load700Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n700Node As Xml.XmlNode = HudNode.SelectSingleNode("n700")
        If n700Node IsNot Nothing Then
            ElementNode = n700Node.SelectSingleNode("price")
            Dim L700 As grp700 = Manager.PurchaseBO.Group700
            L700.Percentage701 = ElementNode.Attributes.GetNamedItem("Broker701Pct").Value
            L700 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Unlike Ver300, it reads N801Note from n800 itself and loads More for every file type, not
    ''' only Purchase.
    ''' </summary>
    Private Sub Load800Group()
        MyBase.Load800Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n800Node As Xml.XmlNode = HudNode.SelectSingleNode("n800")
        If n800Node IsNot Nothing Then
            Dim L800 As grp800 = Manager.PurchaseBO.Group800
            ' N801Note is required on n800, and its absence throws.
            L800.Line1Note = n800Node.Attributes.GetNamedItem("N801Note").Value
            ElementNode = n800Node.SelectSingleNode("More")
            LoadMoreData(L800.More, ElementNode)
            L800 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Copies the OtherCharges attribute of n1100 after the base 1100 loader has run. A file
    ''' without n1100 gets nothing extra.
    ''' </summary>
    Private Sub Load1100Group()
        MyBase.Load1100Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1100Node As Xml.XmlNode = HudNode.SelectSingleNode("n1100")
        If n1100Node IsNot Nothing Then
            Dim L1100 As grp1100 = Manager.PurchaseBO.Group1100
            L1100.OtherCharges = n1100Node.Attributes.GetNamedItem("OtherCharges").Value
            L1100 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uses the same n1206 to Line6 and n1207 to Line7 mapping as Ver300.Load1200Group. Both
    ''' children and all five attributes on each are required.
    ''' </summary>
    Private Sub Load1200Group()
        MyBase.Load1200Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LINE 1200 NODE
        Dim ElementNode, ElementNode1 As Xml.XmlNode

        Dim n1200Node As Xml.XmlNode = HudNode.SelectSingleNode("n1200")
        If n1200Node IsNot Nothing Then
            ElementNode = n1200Node.SelectSingleNode("n1206")
            ElementNode1 = n1200Node.SelectSingleNode("n1207")

            Dim L1200 As grp1200 = Manager.PurchaseBO.Group1200
            L1200.Line6.Description = ElementNode.Attributes.GetNamedItem("description").Value
            L1200.Line6.BorrowerAmt = ElementNode.Attributes.GetNamedItem("amount").Value
            L1200.Line6.Net = ElementNode.Attributes.GetNamedItem("net").Value
            L1200.Line6.SellerAmt = ElementNode.Attributes.GetNamedItem("sellerFund").Value
            L1200.L6IncludeTo = ElementNode.Attributes.GetNamedItem("IncludeTo").Value

            L1200.Line7.Description = ElementNode1.Attributes.GetNamedItem("description").Value
            L1200.Line7.BorrowerAmt = ElementNode1.Attributes.GetNamedItem("amount").Value
            L1200.Line7.Net = ElementNode1.Attributes.GetNamedItem("net").Value
            L1200.Line7.SellerAmt = ElementNode1.Attributes.GetNamedItem("sellerFund").Value
            L1200.L7IncludeTo = ElementNode1.Attributes.GetNamedItem("IncludeTo").Value

            L1200 = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Reads three extra 1300 lines whatever the file type, so n1307 always lands in Line7, and
    ''' then reads the More child.
    ''' </summary>
    Private Sub Load1300Group()
        MyBase.Load1300Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        Dim n1300Node As Xml.XmlNode
        Dim ElementNode As Xml.XmlNode
        n1300Node = HudNode.SelectSingleNode("n1300")
        If n1300Node IsNot Nothing Then
            Dim G1300 As grp1300 = Manager.PurchaseBO.Group1300
            LoadDescPayorNetBorrowerSellerNode(G1300.Line6, n1300Node, "n1306", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line7, n1300Node, "n1307", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line8, n1300Node, "n1308", True)
            ElementNode = n1300Node.SelectSingleNode("More")
            LoadMoreData(G1300.More, ElementNode)
            G1300 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies PrintBPOC, PrintSPOC and PrintLPOC into POCBuyer, POCSeller and POCLender. All three
    ''' attributes must be present whenever n1400 exists.
    ''' </summary>
    Private Sub Load1400Group()
        MyBase.Load1400Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1400Node As Xml.XmlNode = HudNode.SelectSingleNode("n1400")
        If n1400Node IsNot Nothing Then
            Dim L1400 As grp1400 = Manager.PurchaseBO.Group1400
            L1400.POCBuyer = n1400Node.Attributes.GetNamedItem("PrintBPOC").Value
            L1400.POCSeller = n1400Node.Attributes.GetNamedItem("PrintSPOC").Value
            L1400.POCLender = n1400Node.Attributes.GetNamedItem("PrintLPOC").Value
            L1400 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' As in Ver300, GFERowNode is ignored and the category comes from toleranceType alone.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As Xml.XmlNode,
                                                   ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Return grpGFE.GetTolCategory(toleranceType)
    End Function

    ''' <summary>
    ''' Returns the DocRTF attribute text and throws if the attribute is absent.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As Xml.XmlNode) As String
        Return (DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function

#End Region

End Class
#End Region

#Region " V302 "
''' <summary>
''' Reads version 302 files. It repeats the Ver301 group loaders, adds the Status attribute of the b
''' element, and its Load also calls LoadSetOffs and LoadMiscItems.
''' </summary>
Public Class Ver302

    Inherits BaseHudRefFile

    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)

    End Sub

#Region " Friend Methods "

    ''' <summary>
    ''' LoadSetOffs and LoadMiscItems run after LoadLoanTerm and before LoadStateCharges. Ver300 and
    ''' Ver301 never call them.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
        LoadPropertyGroup()
        LoadSettlementAgentGroup()
        Load100Group()
        Load200Group()
        Load400Group()
        Load500Group()
        Load700Group()
        Load800Group()
        Load900Group()
        Load1000Group()
        Load1100Group()
        Load1200Group()
        Load1300Group()
        Load1400Group()
        Load1500Group()
        Load1600Group()
        LoadTaxProration()
        LoadGFE()
        LoadLoanTerm()
        LoadSetOffs()
        LoadMiscItems()
        LoadStateCharges()
        LoadLedger()
        Load1099s()

    End Sub

#End Region

#Region "Private Methods "

    ''' <summary>
    ''' Runs the base B loader, then sets GroupB.StatusID from the Status attribute of HUD/b. A b
    ''' element without Status throws, and a file without b gets nothing extra.
    ''' </summary>
    Private Sub LoadBGroup()
        MyBase.LoadBGroup()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LOAD BGROUP 
        Dim LstateCodesElement As Xml.XmlNode
        LstateCodesElement = HudNode.SelectSingleNode("b")
        If LstateCodesElement IsNot Nothing Then

            Dim groupB_ As grpB = Manager.PurchaseBO.GroupB
            groupB_.StatusID = LstateCodesElement.Attributes.GetNamedItem("Status").Value
            groupB_ = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same Broker701Pct read as Ver301, and the price child is required under n700.
    ''' </summary>
    Private Sub Load700Group()
        MyBase.Load700Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n700Node As Xml.XmlNode = HudNode.SelectSingleNode("n700")
        If n700Node IsNot Nothing Then
            ElementNode = n700Node.SelectSingleNode("price")
            Dim L700 As grp700 = Manager.PurchaseBO.Group700
            L700.Percentage701 = ElementNode.Attributes.GetNamedItem("Broker701Pct").Value
            L700 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads N801Note and More from n800 for every file type, as Ver301 does.
    ''' </summary>
    Private Sub Load800Group()
        MyBase.Load800Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n800Node As Xml.XmlNode = HudNode.SelectSingleNode("n800")
        If n800Node IsNot Nothing Then
            Dim L800 As grp800 = Manager.PurchaseBO.Group800
            L800.Line1Note = n800Node.Attributes.GetNamedItem("N801Note").Value
            ElementNode = n800Node.SelectSingleNode("More")
            LoadMoreData(L800.More, ElementNode)
            L800 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Adds OtherCharges from n1100 after the base 1100 loader.
    ''' </summary>
    Private Sub Load1100Group()
        MyBase.Load1100Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1100Node As Xml.XmlNode = HudNode.SelectSingleNode("n1100")
        If n1100Node IsNot Nothing Then
            Dim L1100 As grp1100 = Manager.PurchaseBO.Group1100
            L1100.OtherCharges = n1100Node.Attributes.GetNamedItem("OtherCharges").Value
            L1100 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The n1206 and n1207 children are both required once n1200 exists, with the same five
    ''' attributes each.
    ''' </summary>
    Private Sub Load1200Group()
        MyBase.Load1200Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LINE 1200 NODE
        Dim ElementNode, ElementNode1 As Xml.XmlNode

        Dim n1200Node As Xml.XmlNode = HudNode.SelectSingleNode("n1200")
        If n1200Node IsNot Nothing Then
            ElementNode = n1200Node.SelectSingleNode("n1206")
            ElementNode1 = n1200Node.SelectSingleNode("n1207")

            Dim L1200 As grp1200 = Manager.PurchaseBO.Group1200
            L1200.Line6.Description = ElementNode.Attributes.GetNamedItem("description").Value
            L1200.Line6.BorrowerAmt = ElementNode.Attributes.GetNamedItem("amount").Value
            L1200.Line6.Net = ElementNode.Attributes.GetNamedItem("net").Value
            L1200.Line6.SellerAmt = ElementNode.Attributes.GetNamedItem("sellerFund").Value
            L1200.L6IncludeTo = ElementNode.Attributes.GetNamedItem("IncludeTo").Value

            L1200.Line7.Description = ElementNode1.Attributes.GetNamedItem("description").Value
            L1200.Line7.BorrowerAmt = ElementNode1.Attributes.GetNamedItem("amount").Value
            L1200.Line7.Net = ElementNode1.Attributes.GetNamedItem("net").Value
            L1200.Line7.SellerAmt = ElementNode1.Attributes.GetNamedItem("sellerFund").Value
            L1200.L7IncludeTo = ElementNode1.Attributes.GetNamedItem("IncludeTo").Value

            L1200 = Nothing
        End If


    End Sub

    ''' <summary>
    ''' n1306, n1307 and n1308 fill Line6, Line7 and Line8 regardless of file type, followed by
    ''' More.
    ''' </summary>
    Private Sub Load1300Group()
        MyBase.Load1300Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        Dim n1300Node As Xml.XmlNode
        Dim ElementNode As Xml.XmlNode
        n1300Node = HudNode.SelectSingleNode("n1300")
        If n1300Node IsNot Nothing Then
            Dim G1300 As grp1300 = Manager.PurchaseBO.Group1300
            LoadDescPayorNetBorrowerSellerNode(G1300.Line6, n1300Node, "n1306", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line7, n1300Node, "n1307", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line8, n1300Node, "n1308", True)
            ElementNode = n1300Node.SelectSingleNode("More")
            LoadMoreData(G1300.More, ElementNode)
            G1300 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' The three print attributes on n1400 are required together.
    ''' </summary>
    Private Sub Load1400Group()
        MyBase.Load1400Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1400Node As Xml.XmlNode = HudNode.SelectSingleNode("n1400")
        If n1400Node IsNot Nothing Then
            Dim L1400 As grp1400 = Manager.PurchaseBO.Group1400
            L1400.POCBuyer = n1400Node.Attributes.GetNamedItem("PrintBPOC").Value
            L1400.POCSeller = n1400Node.Attributes.GetNamedItem("PrintSPOC").Value
            L1400.POCLender = n1400Node.Attributes.GetNamedItem("PrintLPOC").Value
            L1400 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The category comes from toleranceType alone, and the row node is not read.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As Xml.XmlNode,
                                                   ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Return grpGFE.GetTolCategory(toleranceType)
    End Function

    ''' <summary>
    ''' Returns the DocRTF attribute text of the document node.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As Xml.XmlNode) As String
        Return (DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function

#End Region

End Class
#End Region

#Region " V303 "
''' <summary>
''' Reads version 303 files. It keeps Ver302's behaviour and adds a LoadGFE that reads two more GFE
''' attributes.
''' </summary>
Public Class Ver303

    Inherits BaseHudRefFile

    Friend Sub New(ByVal CManager As CaseManager, ByVal FileName As String)
        MyBase.New(CManager, FileName)

    End Sub

#Region " Friend Methods "

    ''' <summary>
    ''' Same order as Ver302. LoadGFE here binds to the private method below, which runs the base
    ''' GFE loader first.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadBGroup()
        LoadBorrowerGroup()
        LoadSellerGroup()
        LoadLenderGroup()
        LoadPropertyGroup()
        LoadSettlementAgentGroup()
        Load100Group()
        Load200Group()
        Load400Group()
        Load500Group()
        Load700Group()
        Load800Group()
        Load900Group()
        Load1000Group()
        Load1100Group()
        Load1200Group()
        Load1300Group()
        Load1400Group()
        Load1500Group()
        Load1600Group()
        LoadTaxProration()
        LoadGFE()
        LoadLoanTerm()
        LoadSetOffs()
        LoadMiscItems()
        LoadStateCharges()
        LoadLedger()
        Load1099s()

    End Sub
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Sets StatusID from the Status attribute of HUD/b after the base B loader, as in Ver302.
    ''' </summary>
    Private Sub LoadBGroup()
        MyBase.LoadBGroup()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LOAD BGROUP 
        Dim LstateCodesElement As Xml.XmlNode
        LstateCodesElement = HudNode.SelectSingleNode("b")
        If LstateCodesElement IsNot Nothing Then

            Dim groupB_ As grpB = Manager.PurchaseBO.GroupB
            groupB_.StatusID = LstateCodesElement.Attributes.GetNamedItem("Status").Value
            groupB_ = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Requires the price child and its Broker701Pct attribute whenever n700 exists.
    ''' </summary>
    Private Sub Load700Group()
        MyBase.Load700Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n700Node As Xml.XmlNode = HudNode.SelectSingleNode("n700")
        If n700Node IsNot Nothing Then
            ElementNode = n700Node.SelectSingleNode("price")
            Dim L700 As grp700 = Manager.PurchaseBO.Group700
            L700.Percentage701 = ElementNode.Attributes.GetNamedItem("Broker701Pct").Value
            L700 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads N801Note and More from n800 for all file types.
    ''' </summary>
    Private Sub Load800Group()
        MyBase.Load800Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim ElementNode As Xml.XmlNode
        Dim n800Node As Xml.XmlNode = HudNode.SelectSingleNode("n800")
        If n800Node IsNot Nothing Then
            Dim L800 As grp800 = Manager.PurchaseBO.Group800
            L800.Line1Note = n800Node.Attributes.GetNamedItem("N801Note").Value
            ElementNode = n800Node.SelectSingleNode("More")
            LoadMoreData(L800.More, ElementNode)
            L800 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Adds the OtherCharges attribute of n1100.
    ''' </summary>
    Private Sub Load1100Group()
        MyBase.Load1100Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1100Node As Xml.XmlNode = HudNode.SelectSingleNode("n1100")
        If n1100Node IsNot Nothing Then
            Dim L1100 As grp1100 = Manager.PurchaseBO.Group1100
            L1100.OtherCharges = n1100Node.Attributes.GetNamedItem("OtherCharges").Value
            L1100 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both n1206 and n1207 must exist under n1200, or NullReferenceException reaches LoadFile.
    ''' </summary>
    Private Sub Load1200Group()
        MyBase.Load1200Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LINE 1200 NODE
        Dim ElementNode, ElementNode1 As Xml.XmlNode

        Dim n1200Node As Xml.XmlNode = HudNode.SelectSingleNode("n1200")
        If n1200Node IsNot Nothing Then
            ElementNode = n1200Node.SelectSingleNode("n1206")
            ElementNode1 = n1200Node.SelectSingleNode("n1207")

            Dim L1200 As grp1200 = Manager.PurchaseBO.Group1200
            L1200.Line6.Description = ElementNode.Attributes.GetNamedItem("description").Value
            L1200.Line6.BorrowerAmt = ElementNode.Attributes.GetNamedItem("amount").Value
            L1200.Line6.Net = ElementNode.Attributes.GetNamedItem("net").Value
            L1200.Line6.SellerAmt = ElementNode.Attributes.GetNamedItem("sellerFund").Value
            L1200.L6IncludeTo = ElementNode.Attributes.GetNamedItem("IncludeTo").Value

            L1200.Line7.Description = ElementNode1.Attributes.GetNamedItem("description").Value
            L1200.Line7.BorrowerAmt = ElementNode1.Attributes.GetNamedItem("amount").Value
            L1200.Line7.Net = ElementNode1.Attributes.GetNamedItem("net").Value
            L1200.Line7.SellerAmt = ElementNode1.Attributes.GetNamedItem("sellerFund").Value
            L1200.L7IncludeTo = ElementNode1.Attributes.GetNamedItem("IncludeTo").Value

            L1200 = Nothing
        End If


    End Sub

    ''' <summary>
    ''' The three extra 1300 lines go straight to Line6, Line7 and Line8, then More is read.
    ''' </summary>
    Private Sub Load1300Group()
        MyBase.Load1300Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        Dim n1300Node As Xml.XmlNode
        Dim ElementNode As Xml.XmlNode
        n1300Node = HudNode.SelectSingleNode("n1300")
        If n1300Node IsNot Nothing Then
            Dim G1300 As grp1300 = Manager.PurchaseBO.Group1300
            LoadDescPayorNetBorrowerSellerNode(G1300.Line6, n1300Node, "n1306", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line7, n1300Node, "n1307", True)
            LoadDescPayorNetBorrowerSellerNode(G1300.Line8, n1300Node, "n1308", True)
            ElementNode = n1300Node.SelectSingleNode("More")
            LoadMoreData(G1300.More, ElementNode)
            G1300 = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Copies the three print attributes on n1400, all of which are required.
    ''' </summary>
    Private Sub Load1400Group()
        MyBase.Load1400Group()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")

        Dim n1400Node As Xml.XmlNode = HudNode.SelectSingleNode("n1400")
        If n1400Node IsNot Nothing Then
            Dim L1400 As grp1400 = Manager.PurchaseBO.Group1400
            L1400.POCBuyer = n1400Node.Attributes.GetNamedItem("PrintBPOC").Value
            L1400.POCSeller = n1400Node.Attributes.GetNamedItem("PrintSPOC").Value
            L1400.POCLender = n1400Node.Attributes.GetNamedItem("PrintLPOC").Value
            L1400 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' After the base GFE loader, copies ManualCompare and GfeNegPrintOpt from HUD/GFE into
    ''' GroupGFE. Both attributes are required when the GFE element exists, and a file without GFE
    ''' gets nothing extra.
    ''' </summary>
    Private Sub LoadGFE()
        MyBase.LoadGFE()
        Dim ValdaLorNode, HudNode As Xml.XmlNode
        ValdaLorNode = XmlDoc.SelectSingleNode("valdalor")
        HudNode = ValdaLorNode.SelectSingleNode("HUD")
        'LOAD GFE NODE
        Dim GFENode As Xml.XmlNode
        GFENode = HudNode.SelectSingleNode("GFE")
        If GFENode IsNot Nothing Then
            Dim groupGFE_ As grpGFE = Manager.PurchaseBO.GroupGFE
            groupGFE_.ManualCompare = GFENode.Attributes.GetNamedItem("ManualCompare").Value
            groupGFE_.GfeHudNegPrintOption = GFENode.Attributes.GetNamedItem("GfeNegPrintOpt").Value
            groupGFE_ = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The category comes from toleranceType alone, and GFERowNode is not read.
    ''' </summary>
    Friend Overrides Function GetToleranceCategory(ByVal GFERowNode As Xml.XmlNode,
                                                   ByVal toleranceType As grpGFE.ToleranceType) As grpGFE.GfeTolCategoryType
        Return grpGFE.GetTolCategory(toleranceType)
    End Function

    ''' <summary>
    ''' Returns the DocRTF attribute text and throws if the attribute is missing.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As Xml.XmlNode) As String
        Return (DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
    End Function
#End Region

End Class
#End Region
