Partial Public Class dsDriverPreQualStatusReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnContractID = New Global.System.Data.DataColumn("ContractID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleName = New Global.System.Data.DataColumn("MiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnDAddress1 = New Global.System.Data.DataColumn("DAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAddress1)
            Me.columnDAddress2 = New Global.System.Data.DataColumn("DAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAddress2)
            Me.columnDCity = New Global.System.Data.DataColumn("DCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCity)
            Me.columnDState = New Global.System.Data.DataColumn("DState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDState)
            Me.columnDZip = New Global.System.Data.DataColumn("DZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDZip)
            Me.columnDPhone1 = New Global.System.Data.DataColumn("DPhone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPhone1)
            Me.columnDPhone2 = New Global.System.Data.DataColumn("DPhone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPhone2)
            Me.columnDEmail = New Global.System.Data.DataColumn("DEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEmail)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnPassportNo = New Global.System.Data.DataColumn("PassportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportNo)
            Me.columnPassportExpiration = New Global.System.Data.DataColumn("PassportExpiration", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportExpiration)
            Me.columnDLNumber = New Global.System.Data.DataColumn("DLNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLNumber)
            Me.columnDLState = New Global.System.Data.DataColumn("DLState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLState)
            Me.columnDLClass = New Global.System.Data.DataColumn("DLClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLClass)
            Me.columnDLExpire = New Global.System.Data.DataColumn("DLExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDLExpire)
            Me.columnMCExpire = New Global.System.Data.DataColumn("MCExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMCExpire)
            Me.columnCOVExpire = New Global.System.Data.DataColumn("COVExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOVExpire)
            Me.columnPreEmp = New Global.System.Data.DataColumn("PreEmp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreEmp)
            Me.columnHireDate = New Global.System.Data.DataColumn("HireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHireDate)
            Me.columnTerminated = New Global.System.Data.DataColumn("Terminated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminated)
            Me.columnTermDate = New Global.System.Data.DataColumn("TermDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermDate)
            Me.columnTerminatedReason = New Global.System.Data.DataColumn("TerminatedReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminatedReason)
            Me.columnSuspended = New Global.System.Data.DataColumn("Suspended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuspended)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnEnteredBy = New Global.System.Data.DataColumn("EnteredBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredBy)
            Me.columnEnteredDate = New Global.System.Data.DataColumn("EnteredDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteredDate)
            Me.columnEditedBy = New Global.System.Data.DataColumn("EditedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedBy)
            Me.columnEditedDate = New Global.System.Data.DataColumn("EditedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditedDate)
            Me.columnMVRExpire = New Global.System.Data.DataColumn("MVRExpire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMVRExpire)
            Me.columnCDL = New Global.System.Data.DataColumn("CDL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDL)
            Me.columnDOTNumber = New Global.System.Data.DataColumn("DOTNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOTNumber)
            Me.columnH = New Global.System.Data.DataColumn("H", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnH)
            Me.columnT = New Global.System.Data.DataColumn("T", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT)
            Me.columnN = New Global.System.Data.DataColumn("N", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnP = New Global.System.Data.DataColumn("P", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP)
            Me._columnS = New Global.System.Data.DataColumn("S", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me._columnS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnS")
            Me._columnS.ExtendedProperties.Add("Generator_UserColumnName", "S")
            MyBase.Columns.Add(Me._columnS)
            Me.columnRestrictions = New Global.System.Data.DataColumn("Restrictions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictions)
            Me.columnDPQRequestMade = New Global.System.Data.DataColumn("DPQRequestMade", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQRequestMade)
            Me.columnDPQMVRCompleted = New Global.System.Data.DataColumn("DPQMVRCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompleted)
            Me.columnDPQMVRCompletedDate = New Global.System.Data.DataColumn("DPQMVRCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompletedDate)
            Me.columnDPQMVRCompletedBy = New Global.System.Data.DataColumn("DPQMVRCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQMVRCompletedBy)
            Me.columnDPQPSPCompleted = New Global.System.Data.DataColumn("DPQPSPCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompleted)
            Me.columnDPQPSPCompletedDate = New Global.System.Data.DataColumn("DPQPSPCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompletedDate)
            Me.columnDPQPSPCompletedBy = New Global.System.Data.DataColumn("DPQPSPCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQPSPCompletedBy)
            Me.columnDPQCriminalBackgroundCheckCompleted = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompleted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompleted)
            Me.columnDPQCriminalBackgroundCheckCompletedDate = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompletedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompletedDate)
            Me.columnDPQCriminalBackgroundCheckCompletedBy = New Global.System.Data.DataColumn("DPQCriminalBackgroundCheckCompletedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCriminalBackgroundCheckCompletedBy)
            Me.columnDPQDrugTestResultsReceived = New Global.System.Data.DataColumn("DPQDrugTestResultsReceived", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceived)
            Me.columnDPQDrugTestResultsReceivedDate = New Global.System.Data.DataColumn("DPQDrugTestResultsReceivedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceivedDate)
            Me.columnDPQDrugTestResultsReceivedBy = New Global.System.Data.DataColumn("DPQDrugTestResultsReceivedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDrugTestResultsReceivedBy)
            Me.columnDPQInitialReviewSent = New Global.System.Data.DataColumn("DPQInitialReviewSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSent)
            Me.columnDPQInitialReviewSentDate = New Global.System.Data.DataColumn("DPQInitialReviewSentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSentDate)
            Me.columnDPQInitialReviewSentBy = New Global.System.Data.DataColumn("DPQInitialReviewSentBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQInitialReviewSentBy)
            Me.columnDPQShareFile = New Global.System.Data.DataColumn("DPQShareFile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFile)
            Me.columnDPQShareFileDate = New Global.System.Data.DataColumn("DPQShareFileDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFileDate)
            Me.columnDPQShareFileBy = New Global.System.Data.DataColumn("DPQShareFileBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQShareFileBy)
            Me.columnDPQSPH1 = New Global.System.Data.DataColumn("DPQSPH1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH1)
            Me.columnDPQSPHDate1 = New Global.System.Data.DataColumn("DPQSPHDate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate1)
            Me.columnDPQSPHBy1 = New Global.System.Data.DataColumn("DPQSPHBy1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy1)
            Me.columnDPQSPH2 = New Global.System.Data.DataColumn("DPQSPH2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH2)
            Me.columnDPQSPHDate2 = New Global.System.Data.DataColumn("DPQSPHDate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate2)
            Me.columnDPQSPHBy2 = New Global.System.Data.DataColumn("DPQSPHBy2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy2)
            Me.columnDPQSPH3 = New Global.System.Data.DataColumn("DPQSPH3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPH3)
            Me.columnDPQSPHDate3 = New Global.System.Data.DataColumn("DPQSPHDate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHDate3)
            Me.columnDPQSPHBy3 = New Global.System.Data.DataColumn("DPQSPHBy3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQSPHBy3)
            Me.columnDPQComplete = New Global.System.Data.DataColumn("DPQComplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQComplete)
            Me.columnDPQCompleteDate = New Global.System.Data.DataColumn("DPQCompleteDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCompleteDate)
            Me.columnDPQCompleteBy = New Global.System.Data.DataColumn("DPQCompleteBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQCompleteBy)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnDPQDACHStatus = New Global.System.Data.DataColumn("DPQDACHStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPQDACHStatus)
            Me.columnContractID.AutoIncrementSeed = -1
            Me.columnContractID.AutoIncrementStep = -1
            Me.columnContractID.ReadOnly = true
            Me.columnName.MaxLength = 250
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.ReadOnly = true
            Me.columnFirstName.MaxLength = 250
            Me.columnMiddleName.MaxLength = 250
            Me.columnLastName.MaxLength = 250
            Me.columnSuffix.MaxLength = 50
            Me.columnDAddress1.MaxLength = 250
            Me.columnDAddress2.MaxLength = 250
            Me.columnDCity.MaxLength = 50
            Me.columnDState.MaxLength = 50
            Me.columnDZip.MaxLength = 50
            Me.columnDPhone1.MaxLength = 50
            Me.columnDPhone2.MaxLength = 50
            Me.columnDEmail.MaxLength = 250
            Me.columnPassportNo.MaxLength = 50
            Me.columnDLNumber.MaxLength = 50
            Me.columnDLState.MaxLength = 50
            Me.columnDLClass.MaxLength = 50
            Me.columnTerminatedReason.MaxLength = 250
            Me.columnNotes.MaxLength = 500
            Me.columnEnteredBy.MaxLength = 250
            Me.columnEditedBy.MaxLength = 250
            Me.columnDOTNumber.MaxLength = 50
            Me.columnRestrictions.MaxLength = 250
            Me.columnDPQMVRCompletedBy.MaxLength = 250
            Me.columnDPQPSPCompletedBy.MaxLength = 250
            Me.columnDPQCriminalBackgroundCheckCompletedBy.MaxLength = 250
            Me.columnDPQDrugTestResultsReceivedBy.MaxLength = 250
            Me.columnDPQInitialReviewSentBy.MaxLength = 250
            Me.columnDPQShareFileBy.MaxLength = 250
            Me.columnDPQSPHBy1.MaxLength = 250
            Me.columnDPQSPHBy2.MaxLength = 250
            Me.columnDPQSPHBy3.MaxLength = 250
            Me.columnDPQCompleteBy.MaxLength = 250
            Me.columnSSN.ReadOnly = true
            Me.columnSSN.MaxLength = 50
            Me.columnDPQDACHStatus.ReadOnly = true
            Me.columnDPQDACHStatus.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDataTable1Row() As DataTable1Row
            Return CType(Me.NewRow,DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTable1RowChanged(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTable1RowChanging(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTable1RowDeleted(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTable1RowDeleting(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDriverPreQualStatusReport = New dsDriverPreQualStatusReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DataTable1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DataTable1Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTable1 As DataTable1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTable1 = CType(Me.Table,DataTable1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ContractID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.ContractIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContractID' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.ContractIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                If Me.IsNameNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableDataTable1.NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.IDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FirstName() As String
            Get
                If Me.IsFirstNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.FirstNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MiddleName() As String
            Get
                If Me.IsMiddleNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.MiddleNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.MiddleNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastName() As String
            Get
                If Me.IsLastNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.LastNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Suffix() As String
            Get
                If Me.IsSuffixNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.SuffixColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAddress1() As String
            Get
                If Me.IsDAddress1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.DAddress1Column),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.DAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAddress2() As String
            Get
                If Me.IsDAddress2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.DAddress2Column),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.DAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCity() As String
            Get
                If Me.IsDCityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataTable1.DCityColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataTable1.DCityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
