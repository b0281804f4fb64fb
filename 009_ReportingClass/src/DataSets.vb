' Typed DataSets the report functions fill and hand to the reports (their generated designer files are not in the
' repository): each table is typed with the row members the code reads; Fill adds the columns the SQL returns.
Imports System.Data

Partial Public Class dpDrugAlcoholTestRequest
    Inherits DataSet
    ''' <summary>
    ''' Property initializers like this one run while the set is being constructed, before the body
    ''' of Sub New sets DataSetName, so the table is already in Tables by then. AddTable returns the
    ''' very instance it added, so whatever is filled through this property is exactly what Tables
    ''' holds.
    ''' </summary>
    Public ReadOnly Property DrugAlcoholTestRequestDataTable As DrugAlcoholTestRequestDataTableDataTable = AddTable(New DrugAlcoholTestRequestDataTableDataTable())
    Public Sub New()
        ' The initializer above has already added the table by the time this runs, so the
        ' constructor body only has to set the name.
        DataSetName = "dpDrugAlcoholTestRequest"
    End Sub
    ''' <summary>
    ''' The method is generic so each initializer gets the exact nested table type back without a
    ''' cast. Tables.Add appends, so the order in which the properties are declared becomes the
    ''' order of Tables.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    ''' <summary>
    ''' ReportDataTable is closed over this set's own row class, and the string passed to it is
    ''' DrugAlcoholTestRequestDataTable, the same text as the property name.
    ''' </summary>
    Public Class DrugAlcoholTestRequestDataTableDataTable
        Inherits ReportDataTable(Of DrugAlcoholTestRequestDataTableRow)
        Public Sub New()
            MyBase.New("DrugAlcoholTestRequestDataTable")
        End Sub
    End Class
    Public Class DrugAlcoholTestRequestDataTableRow
        Inherits DataRow
        ''' <summary>
        ''' DataRow has no public constructor, and rows come from their table, which supplies the
        ''' builder; Friend keeps code outside this assembly from calling this constructor.
        ''' </summary>
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAccidentsReport
    Inherits DataSet
    ''' <summary>
    ''' AccidentsDataTable is the only table here, at Tables(0). The property has no setter, so it
    ''' cannot later be pointed at another table, and it stays the same object as Tables(0) for the
    ''' life of the set.
    ''' </summary>
    Public ReadOnly Property AccidentsDataTable As AccidentsDataTableDataTable = AddTable(New AccidentsDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAccidentsReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AccidentsDataTableDataTable
        Inherits ReportDataTable(Of AccidentsDataTableRow)
        Public Sub New()
            MyBase.New("AccidentsDataTable")
        End Sub
    End Class
    Public Class AccidentsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAnnualReview
    Inherits DataSet
    ''' <summary>
    ''' The initializer calls AddTable(Of DriverAnnualReviewDataTableDataTable), which returns that
    ''' exact type, so the property can be typed as the nested class with no cast.
    ''' </summary>
    Public ReadOnly Property DriverAnnualReviewDataTable As DriverAnnualReviewDataTableDataTable = AddTable(New DriverAnnualReviewDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAnnualReview"
    End Sub
    ''' <summary>
    ''' Every set in this file has its own private copy of AddTable, because a Private member of one
    ''' class cannot be reached from another.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DriverAnnualReviewDataTableDataTable
        Inherits ReportDataTable(Of DriverAnnualReviewDataTableRow)
        Public Sub New()
            MyBase.New("DriverAnnualReviewDataTable")
        End Sub
    End Class
    Public Class DriverAnnualReviewDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppApplicationCertification
    Inherits DataSet
    ''' <summary>
    ''' Here the property is named ApplicationCertification, without a DataTable suffix, and callers
    ''' must use that name; it returns the ApplicationCertificationDataTable that sits at Tables(0).
    ''' </summary>
    Public ReadOnly Property ApplicationCertification As ApplicationCertificationDataTable = AddTable(New ApplicationCertificationDataTable())
    Public Sub New()
        DataSetName = "dsAppApplicationCertification"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ApplicationCertificationDataTable
        Inherits ReportDataTable(Of ApplicationCertificationRow)
        Public Sub New()
            MyBase.New("ApplicationCertification")
        End Sub
    End Class
    Public Class ApplicationCertificationRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppComplianceCertificate
    Inherits DataSet
    ''' <summary>
    ''' AppComplianceCertificateDataTable is this set's only table, so once construction ends,
    ''' Tables(0) and this property reach the same object.
    ''' </summary>
    Public ReadOnly Property AppComplianceCertificateDataTable As AppComplianceCertificateDataTableDataTable = AddTable(New AppComplianceCertificateDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAppComplianceCertificate"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppComplianceCertificateDataTableDataTable
        Inherits ReportDataTable(Of AppComplianceCertificateDataTableRow)
        Public Sub New()
            MyBase.New("AppComplianceCertificateDataTable")
        End Sub
    End Class
    Public Class AppComplianceCertificateDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppControlledSubstances
    Inherits DataSet
    ''' <summary>
    ''' Like ApplicationCertification above, the property ControlledSubstances has no DataTable
    ''' suffix. The row class that ReportDataTable is closed over is ControlledSubstancesRow.
    ''' </summary>
    Public ReadOnly Property ControlledSubstances As ControlledSubstancesDataTable = AddTable(New ControlledSubstancesDataTable())
    Public Sub New()
        DataSetName = "dsAppControlledSubstances"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ControlledSubstancesDataTable
        Inherits ReportDataTable(Of ControlledSubstancesRow)
        Public Sub New()
            MyBase.New("ControlledSubstances")
        End Sub
    End Class
    Public Class ControlledSubstancesRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppControlledSubstancesTestConsent
    Inherits DataSet
    ''' <summary>
    ''' This is a separate set from dsAppControlledSubstances even though the names overlap. Its
    ''' single table is ControlledSubstancesTestConsentDataTable, with its own row class, so rows of
    ''' one set's table are not rows of the other's.
    ''' </summary>
    Public ReadOnly Property ControlledSubstancesTestConsent As ControlledSubstancesTestConsentDataTable = AddTable(New ControlledSubstancesTestConsentDataTable())
    Public Sub New()
        DataSetName = "dsAppControlledSubstancesTestConsent"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ControlledSubstancesTestConsentDataTable
        Inherits ReportDataTable(Of ControlledSubstancesTestConsentRow)
        Public Sub New()
            MyBase.New("ControlledSubstancesTestConsent")
        End Sub
    End Class
    Public Class ControlledSubstancesTestConsentRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppDisclosure
    Inherits DataSet
    ''' <summary>
    ''' The one table is reached as Disclosure. Its initializer runs whenever dsAppDisclosure is
    ''' constructed with New, before the line that sets DataSetName.
    ''' </summary>
    Public ReadOnly Property Disclosure As DisclosureDataTable = AddTable(New DisclosureDataTable())
    Public Sub New()
        DataSetName = "dsAppDisclosure"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DisclosureDataTable
        Inherits ReportDataTable(Of DisclosureRow)
        Public Sub New()
            MyBase.New("Disclosure")
        End Sub
    End Class
    Public Class DisclosureRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppDrivingExperience
    Inherits DataSet
    ''' <summary>
    ''' DrivingExperience.PdfPage reads this property and fills it through the transactional adapter
    ''' for the application id, then passes the whole set to the report. Because the property and
    ''' Tables(0) are one object, the report sees the filled rows.
    ''' </summary>
    Public ReadOnly Property AppDrivingExperienceDataTable As AppDrivingExperienceDataTableDataTable = AddTable(New AppDrivingExperienceDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAppDrivingExperience"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppDrivingExperienceDataTableDataTable
        Inherits ReportDataTable(Of AppDrivingExperienceDataTableRow)
        Public Sub New()
            MyBase.New("AppDrivingExperienceDataTable")
        End Sub
    End Class
    Public Class AppDrivingExperienceDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppEmploymentHistory
    Inherits DataSet
    ''' <summary>
    ''' This one table of employment history rows is separate from the two tables of
    ''' dsDPEmploymentHistory further down; filling one set never touches the other.
    ''' </summary>
    Public ReadOnly Property AppEmploymentHistoryDataTable As AppEmploymentHistoryDataTableDataTable = AddTable(New AppEmploymentHistoryDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAppEmploymentHistory"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppEmploymentHistoryDataTableDataTable
        Inherits ReportDataTable(Of AppEmploymentHistoryDataTableRow)
        Public Sub New()
            MyBase.New("AppEmploymentHistoryDataTable")
        End Sub
    End Class
    Public Class AppEmploymentHistoryDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppGeneralQuestions
    Inherits DataSet
    ''' <summary>
    ''' GeneralQuestions.PdfPage fills this property for the application id inside the step's
    ''' transaction and hands the set to its report, so the rows arrive through the same instance
    ''' that Tables holds.
    ''' </summary>
    Public ReadOnly Property AppGeneralQuestionsDataTable As AppGeneralQuestionsDataTableDataTable = AddTable(New AppGeneralQuestionsDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAppGeneralQuestions"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppGeneralQuestionsDataTableDataTable
        Inherits ReportDataTable(Of AppGeneralQuestionsDataTableRow)
        Public Sub New()
            MyBase.New("AppGeneralQuestionsDataTable")
        End Sub
    End Class
    Public Class AppGeneralQuestionsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppGeneric
    Inherits DataSet
    ''' <summary>
    ''' Because the initializer runs on every New dsAppGeneric, each set gets its own fresh table
    ''' and no rows are shared between sets.
    ''' </summary>
    Public ReadOnly Property AppGenericDataTable As AppGenericDataTableDataTable = AddTable(New AppGenericDataTableDataTable())
    Public Sub New()
        DataSetName = "dsAppGeneric"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppGenericDataTableDataTable
        Inherits ReportDataTable(Of AppGenericDataTableRow)
        ''' <summary>
        ''' The name passed up to ReportDataTable is AppGenericDataTable, the same text as the
        ''' property; the nested class itself carries a second DataTable suffix.
        ''' </summary>
        Public Sub New()
            MyBase.New("AppGenericDataTable")
        End Sub
    End Class
    Public Class AppGenericDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppMedicalCard
    Inherits DataSet
    ''' <summary>
    ''' The property MedicalCard returns MedicalCardDataTable, and the name argument passed in that
    ''' class's constructor is the same word, MedicalCard.
    ''' </summary>
    Public ReadOnly Property MedicalCard As MedicalCardDataTable = AddTable(New MedicalCardDataTable())
    Public Sub New()
        DataSetName = "dsAppMedicalCard"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class MedicalCardDataTable
        Inherits ReportDataTable(Of MedicalCardRow)
        Public Sub New()
            MyBase.New("MedicalCard")
        End Sub
    End Class
    Public Class MedicalCardRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAppSendApplication
    Inherits DataSet
    ''' <summary>
    ''' The table is reached through AppSendApplication. As elsewhere in this file, the property
    ''' holds the instance that AddTable put into Tables, so rows added through either route are the
    ''' same rows.
    ''' </summary>
    Public ReadOnly Property AppSendApplication As AppSendApplicationDataTable = AddTable(New AppSendApplicationDataTable())
    Public Sub New()
        DataSetName = "dsAppSendApplication"
    End Sub
    ''' <summary>
    ''' Because each initializer creates a brand-new table, Tables.Add never meets a table that
    ''' already belongs to another set, which it would refuse.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AppSendApplicationDataTable
        Inherits ReportDataTable(Of AppSendApplicationRow)
        Public Sub New()
            MyBase.New("AppSendApplication")
        End Sub
    End Class
    Public Class AppSendApplicationRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsAuditVehicleReport2
    Inherits DataSet
    ''' <summary>
    ''' Its only table is named DataTable1, like tables in several other sets in this file. Each
    ''' nested DataTable1DataTable is nevertheless a distinct type, qualified by its own set.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsAuditVehicleReport2"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsBillingReport
    Inherits DataSet
    ''' <summary>
    ''' The property keeps the lowercase name tmpBillingReport as it stands. Its type is the nested
    ''' tmpBillingReportDataTable, whose rows are tmpBillingReportRow.
    ''' </summary>
    Public ReadOnly Property tmpBillingReport As tmpBillingReportDataTable = AddTable(New tmpBillingReportDataTable())
    Public Sub New()
        DataSetName = "dsBillingReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class tmpBillingReportDataTable
        Inherits ReportDataTable(Of tmpBillingReportRow)
        Public Sub New()
            MyBase.New("tmpBillingReport")
        End Sub
    End Class
    Public Class tmpBillingReportRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsCalendarReport
    Inherits DataSet
    ''' <summary>
    ''' dsCalendarReport.DataTable1DataTable and dsAuditVehicleReport2.DataTable1DataTable share a
    ''' simple name, yet they are different types, so one cannot be assigned where the other is
    ''' expected.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsCalendarReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    ''' <summary>
    ''' The row class is nested too, so this DataTable1Row is also distinct from every other
    ''' DataTable1Row in this file.
    ''' </summary>
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientAttritionReport
    Inherits DataSet
    ''' <summary>
    ''' The one table is ClientAttrition, and the set's name is assigned only after this table is
    ''' already in place.
    ''' </summary>
    Public ReadOnly Property ClientAttrition As ClientAttritionDataTable = AddTable(New ClientAttritionDataTable())
    Public Sub New()
        DataSetName = "dsClientAttritionReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ClientAttritionDataTable
        Inherits ReportDataTable(Of ClientAttritionRow)
        Public Sub New()
            MyBase.New("ClientAttrition")
        End Sub
    End Class
    Public Class ClientAttritionRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientLossReport
    Inherits DataSet
    ''' <summary>
    ''' The property, the nested type's stem and the name argument all read ClientLossReport, and
    ''' the table is the set's only entry, Tables(0).
    ''' </summary>
    Public ReadOnly Property ClientLossReport As ClientLossReportDataTable = AddTable(New ClientLossReportDataTable())
    Public Sub New()
        DataSetName = "dsClientLossReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ClientLossReportDataTable
        Inherits ReportDataTable(Of ClientLossReportRow)
        Public Sub New()
            MyBase.New("ClientLossReport")
        End Sub
    End Class
    Public Class ClientLossReportRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientMgmtNewReport
    Inherits DataSet
    ''' <summary>
    ''' Despite the similar name, this set is unrelated to dsClientMgmtReport below: it has one
    ''' table, ClientMgmtNewDataTable, with its own row type.
    ''' </summary>
    Public ReadOnly Property ClientMgmtNewDataTable As ClientMgmtNewDataTableDataTable = AddTable(New ClientMgmtNewDataTableDataTable())
    Public Sub New()
        DataSetName = "dsClientMgmtNewReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ClientMgmtNewDataTableDataTable
        Inherits ReportDataTable(Of ClientMgmtNewDataTableRow)
        Public Sub New()
            MyBase.New("ClientMgmtNewDataTable")
        End Sub
    End Class
    Public Class ClientMgmtNewDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientMgmtReport
    Inherits DataSet
    ''' <summary>
    ''' Four tables are added in declaration order: DataTable1 at Tables(0), Driver at 1,
    ''' DrugAlcoholTest at 2 and Vehicle at 3. Reordering these four lines changes those indexes.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    ''' <summary>
    ''' Like the line above, this initializer runs before DataSetName is set in Sub New, so all four
    ''' tables exist before the body starts.
    ''' </summary>
    Public ReadOnly Property Driver As DriverDataTable = AddTable(New DriverDataTable())
    Public ReadOnly Property DrugAlcoholTest As DrugAlcoholTestDataTable = AddTable(New DrugAlcoholTestDataTable())
    Public ReadOnly Property Vehicle As VehicleDataTable = AddTable(New VehicleDataTable())
    Public Sub New()
        DataSetName = "dsClientMgmtReport"
    End Sub
    ''' <summary>
    ''' One AddTable serves all four initializers, each time returning the table it appended, so
    ''' each property ends up holding its own table.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DriverDataTable
        Inherits ReportDataTable(Of DriverRow)
        Public Sub New()
            MyBase.New("Driver")
        End Sub
    End Class
    Public Class DriverRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DrugAlcoholTestDataTable
        Inherits ReportDataTable(Of DrugAlcoholTestRow)
        Public Sub New()
            MyBase.New("DrugAlcoholTest")
        End Sub
    End Class
    Public Class DrugAlcoholTestRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    ''' <summary>
    ''' The nested table type for Vehicle passes Vehicle as its name argument, and its rows are
    ''' VehicleRow.
    ''' </summary>
    Public Class VehicleDataTable
        Inherits ReportDataTable(Of VehicleRow)
        Public Sub New()
            MyBase.New("Vehicle")
        End Sub
    End Class
    Public Class VehicleRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientMgmtSoldByReport
    Inherits DataSet
    ''' <summary>
    ''' This set has the same four table names in the same order as dsClientMgmtReport, but its
    ''' nested types are separate: a dsClientMgmtReport.DriverDataTable cannot stand where this
    ''' set's DriverDataTable is expected.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public ReadOnly Property Driver As DriverDataTable = AddTable(New DriverDataTable())
    Public ReadOnly Property DrugAlcoholTest As DrugAlcoholTestDataTable = AddTable(New DrugAlcoholTestDataTable())
    ''' <summary>
    ''' Vehicle is added last here, at Tables(3), matching its position in dsClientMgmtReport.
    ''' </summary>
    Public ReadOnly Property Vehicle As VehicleDataTable = AddTable(New VehicleDataTable())
    Public Sub New()
        DataSetName = "dsClientMgmtSoldByReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DriverDataTable
        Inherits ReportDataTable(Of DriverRow)
        Public Sub New()
            MyBase.New("Driver")
        End Sub
    End Class
    ''' <summary>
    ''' DriverRow belongs to this set alone; rows are created through their table with the builder
    ''' it provides, never with New from outside this assembly.
    ''' </summary>
    Public Class DriverRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DrugAlcoholTestDataTable
        Inherits ReportDataTable(Of DrugAlcoholTestRow)
        Public Sub New()
            MyBase.New("DrugAlcoholTest")
        End Sub
    End Class
    Public Class DrugAlcoholTestRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class VehicleDataTable
        Inherits ReportDataTable(Of VehicleRow)
        Public Sub New()
            MyBase.New("Vehicle")
        End Sub
    End Class
    Public Class VehicleRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientResidualServicesReport
    Inherits DataSet
    ''' <summary>
    ''' The single table is ClientResidualServicesReport, reached by the property of that name, and
    ''' it sits at Tables(0).
    ''' </summary>
    Public ReadOnly Property ClientResidualServicesReport As ClientResidualServicesReportDataTable = AddTable(New ClientResidualServicesReportDataTable())
    Public Sub New()
        DataSetName = "dsClientResidualServicesReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ClientResidualServicesReportDataTable
        Inherits ReportDataTable(Of ClientResidualServicesReportRow)
        Public Sub New()
            MyBase.New("ClientResidualServicesReport")
        End Sub
    End Class
    Public Class ClientResidualServicesReportRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsClientValuation
    Inherits DataSet
    ''' <summary>
    ''' ClientValuationDataTable is this set's only table, and the read-only property returns the
    ''' same instance for the life of the set.
    ''' </summary>
    Public ReadOnly Property ClientValuationDataTable As ClientValuationDataTableDataTable = AddTable(New ClientValuationDataTableDataTable())
    Public Sub New()
        DataSetName = "dsClientValuation"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ClientValuationDataTableDataTable
        Inherits ReportDataTable(Of ClientValuationDataTableRow)
        Public Sub New()
            MyBase.New("ClientValuationDataTable")
        End Sub
    End Class
    Public Class ClientValuationDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractAuditDriversReport
    Inherits DataSet
    ''' <summary>
    ''' The property's name, AuditTerminatedDriversDataTable, does not follow the set's name, so
    ''' reach the table through this property rather than deriving a name from
    ''' dsContractAuditDriversReport.
    ''' </summary>
    Public ReadOnly Property AuditTerminatedDriversDataTable As AuditTerminatedDriversDataTableDataTable = AddTable(New AuditTerminatedDriversDataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractAuditDriversReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class AuditTerminatedDriversDataTableDataTable
        Inherits ReportDataTable(Of AuditTerminatedDriversDataTableRow)
        Public Sub New()
            MyBase.New("AuditTerminatedDriversDataTable")
        End Sub
    End Class
    Public Class AuditTerminatedDriversDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractDriversReport
    Inherits DataSet
    ''' <summary>
    ''' The one table is DriversDataTable, with rows of DriversDataTableRow; like every property
    ''' here, it is fixed at construction.
    ''' </summary>
    Public ReadOnly Property DriversDataTable As DriversDataTableDataTable = AddTable(New DriversDataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractDriversReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DriversDataTableDataTable
        Inherits ReportDataTable(Of DriversDataTableRow)
        Public Sub New()
            MyBase.New("DriversDataTable")
        End Sub
    End Class
    Public Class DriversDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractLoadReport
    Inherits DataSet
    ''' <summary>
    ''' This set has only a table named DataTable1, and its DataTable1DataTable type is this set's
    ''' own.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsContractLoadReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractManagerRevenueReport
    Inherits DataSet
    ''' <summary>
    ''' Again a lone DataTable1, here at Tables(0) of dsContractManagerRevenueReport; the property
    ''' and the collection entry are one object.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsContractManagerRevenueReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractRegDocListing
    Inherits DataSet
    ''' <summary>
    ''' ContractRegDocListingDataTable is added first, at Tables(0), and IRPIFTADataTable second, at
    ''' Tables(1); swapping these two declarations would swap their indexes.
    ''' </summary>
    Public ReadOnly Property ContractRegDocListingDataTable As ContractRegDocListingDataTableDataTable = AddTable(New ContractRegDocListingDataTableDataTable())
    Public ReadOnly Property IRPIFTADataTable As IRPIFTADataTableDataTable = AddTable(New IRPIFTADataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractRegDocListing"
    End Sub
    ''' <summary>
    ''' Both initializers go through this method in turn, so each call appends after the previous
    ''' one.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ContractRegDocListingDataTableDataTable
        Inherits ReportDataTable(Of ContractRegDocListingDataTableRow)
        Public Sub New()
            MyBase.New("ContractRegDocListingDataTable")
        End Sub
    End Class
    Public Class ContractRegDocListingDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class IRPIFTADataTableDataTable
        Inherits ReportDataTable(Of IRPIFTADataTableRow)
        Public Sub New()
            MyBase.New("IRPIFTADataTable")
        End Sub
    End Class
    Public Class IRPIFTADataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractRegistrationDocsReport
    Inherits DataSet
    ''' <summary>
    ''' RegistrationDocDataTable is the set's only table, and its initializer runs each time a
    ''' dsContractRegistrationDocsReport is constructed.
    ''' </summary>
    Public ReadOnly Property RegistrationDocDataTable As RegistrationDocDataTableDataTable = AddTable(New RegistrationDocDataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractRegistrationDocsReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class RegistrationDocDataTableDataTable
        Inherits ReportDataTable(Of RegistrationDocDataTableRow)
        Public Sub New()
            MyBase.New("RegistrationDocDataTable")
        End Sub
    End Class
    Public Class RegistrationDocDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractSafetyScoresReport
    Inherits DataSet
    ''' <summary>
    ''' The one table is SafetyScoresDataTable, with rows of SafetyScoresDataTableRow.
    ''' </summary>
    Public ReadOnly Property SafetyScoresDataTable As SafetyScoresDataTableDataTable = AddTable(New SafetyScoresDataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractSafetyScoresReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class SafetyScoresDataTableDataTable
        Inherits ReportDataTable(Of SafetyScoresDataTableRow)
        Public Sub New()
            MyBase.New("SafetyScoresDataTable")
        End Sub
    End Class
    Public Class SafetyScoresDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractServiceItemsReport
    Inherits DataSet
    ''' <summary>
    ''' The table here is called DataTable1; it is unrelated to the ContractServiceItemsDataTable
    ''' property of dsSalesLeadServiceItems further down.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsContractServiceItemsReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractStatusReport
    Inherits DataSet
    ''' <summary>
    ''' DataTable1 once more, as the only entry of dsContractStatusReport; the set's name is set
    ''' after the table exists.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsContractStatusReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsContractTrainingReport
    Inherits DataSet
    ''' <summary>
    ''' TrainingDataTable is the set's single table; it is not the same type as
    ''' TrainingCertDataTableDataTable in dsTrainingQuizResultReport.
    ''' </summary>
    Public ReadOnly Property TrainingDataTable As TrainingDataTableDataTable = AddTable(New TrainingDataTableDataTable())
    Public Sub New()
        DataSetName = "dsContractTrainingReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class TrainingDataTableDataTable
        Inherits ReportDataTable(Of TrainingDataTableRow)
        Public Sub New()
            MyBase.New("TrainingDataTable")
        End Sub
    End Class
    Public Class TrainingDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsCustomerPricingReport
    Inherits DataSet
    ''' <summary>
    ''' CustomerPricingDataTable is reached only through this read-only property or through
    ''' Tables(0).
    ''' </summary>
    Public ReadOnly Property CustomerPricingDataTable As CustomerPricingDataTableDataTable = AddTable(New CustomerPricingDataTableDataTable())
    Public Sub New()
        DataSetName = "dsCustomerPricingReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class CustomerPricingDataTableDataTable
        Inherits ReportDataTable(Of CustomerPricingDataTableRow)
        Public Sub New()
            MyBase.New("CustomerPricingDataTable")
        End Sub
    End Class
    Public Class CustomerPricingDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDPEmploymentHistory
    Inherits DataSet
    ''' <summary>
    ''' Two tables: DPEmploymentDataTable at Tables(0), then DPUnemploymentDataTable at Tables(1),
    ''' each with its own row class.
    ''' </summary>
    Public ReadOnly Property DPEmploymentDataTable As DPEmploymentDataTableDataTable = AddTable(New DPEmploymentDataTableDataTable())
    Public ReadOnly Property DPUnemploymentDataTable As DPUnemploymentDataTableDataTable = AddTable(New DPUnemploymentDataTableDataTable())
    Public Sub New()
        DataSetName = "dsDPEmploymentHistory"
    End Sub
    ''' <summary>
    ''' Two calls go through this method, and since Tables.Add appends, employment is added before
    ''' unemployment.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DPEmploymentDataTableDataTable
        Inherits ReportDataTable(Of DPEmploymentDataTableRow)
        Public Sub New()
            MyBase.New("DPEmploymentDataTable")
        End Sub
    End Class
    Public Class DPEmploymentDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DPUnemploymentDataTableDataTable
        Inherits ReportDataTable(Of DPUnemploymentDataTableRow)
        Public Sub New()
            MyBase.New("DPUnemploymentDataTable")
        End Sub
    End Class
    Public Class DPUnemploymentDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDPViolationsCertificate
    Inherits DataSet
    ''' <summary>
    ''' The no-violations table is declared, and so added, first at Tables(0); the violations table
    ''' follows at Tables(1).
    ''' </summary>
    Public ReadOnly Property DPAppNoViolationsCertificateDataTable As DPAppNoViolationsCertificateDataTableDataTable = AddTable(New DPAppNoViolationsCertificateDataTableDataTable())
    Public ReadOnly Property DPAppViolationsCertificateDataTable As DPAppViolationsCertificateDataTableDataTable = AddTable(New DPAppViolationsCertificateDataTableDataTable())
    Public Sub New()
        DataSetName = "dsDPViolationsCertificate"
    End Sub
    ''' <summary>
    ''' Each call hands back the table it appended, which is why both properties can stay read-only
    ''' auto-properties.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DPAppNoViolationsCertificateDataTableDataTable
        Inherits ReportDataTable(Of DPAppNoViolationsCertificateDataTableRow)
        Public Sub New()
            MyBase.New("DPAppNoViolationsCertificateDataTable")
        End Sub
    End Class
    Public Class DPAppNoViolationsCertificateDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class DPAppViolationsCertificateDataTableDataTable
        Inherits ReportDataTable(Of DPAppViolationsCertificateDataTableRow)
        Public Sub New()
            MyBase.New("DPAppViolationsCertificateDataTable")
        End Sub
    End Class
    Public Class DPAppViolationsCertificateDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDocumentsLogReport
    Inherits DataSet
    ''' <summary>
    ''' DocumentsLogReportDataTable is the only table; the name argument drops the second DataTable
    ''' suffix that the nested class carries.
    ''' </summary>
    Public ReadOnly Property DocumentsLogReportDataTable As DocumentsLogReportDataTableDataTable = AddTable(New DocumentsLogReportDataTableDataTable())
    Public Sub New()
        DataSetName = "dsDocumentsLogReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DocumentsLogReportDataTableDataTable
        Inherits ReportDataTable(Of DocumentsLogReportDataTableRow)
        Public Sub New()
            MyBase.New("DocumentsLogReportDataTable")
        End Sub
    End Class
    Public Class DocumentsLogReportDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDriverCDLSuspendedReport
    Inherits DataSet
    ''' <summary>
    ''' Another set whose only table is DataTable1; only the set it is nested in tells this type
    ''' apart from the other DataTable1DataTable types.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsDriverCDLSuspendedReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDriverPrequalificationReport
    Inherits DataSet
    ''' <summary>
    ''' DataTable1 is the only table of dsDriverPrequalificationReport, and a new one is made for
    ''' every instance of the set.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsDriverPrequalificationReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDrugAlcoholReport
    Inherits DataSet
    ''' <summary>
    ''' DrugAlcoholDataTable is the single table here, distinct from the DrugAlcoholTestDataTable
    ''' tables of the client management sets.
    ''' </summary>
    Public ReadOnly Property DrugAlcoholDataTable As DrugAlcoholDataTableDataTable = AddTable(New DrugAlcoholDataTableDataTable())
    Public Sub New()
        DataSetName = "dsDrugAlcoholReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DrugAlcoholDataTableDataTable
        Inherits ReportDataTable(Of DrugAlcoholDataTableRow)
        Public Sub New()
            MyBase.New("DrugAlcoholDataTable")
        End Sub
    End Class
    Public Class DrugAlcoholDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDrugPoolEligibilityReport
    Inherits DataSet
    ''' <summary>
    ''' A lone DataTable1 again, sitting at Tables(0) once construction ends.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsDrugPoolEligibilityReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDrugPoolProfileListingReport
    Inherits DataSet
    ''' <summary>
    ''' DataTable1 for dsDrugPoolProfileListingReport is a separate type from the DataTable1 of
    ''' dsDrugPoolEligibilityReport just above.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsDrugPoolProfileListingReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDrugRandomizerProgramComplianceReport
    Inherits DataSet
    ''' <summary>
    ''' One table named DataTable1; the read-only property cannot be reassigned, so it always
    ''' returns the table that was added here.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsDrugRandomizerProgramComplianceReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsDrugTestViolationLetter
    Inherits DataSet
    ''' <summary>
    ''' DrugTestViolationLetterDataTable is the only table, and its rows are
    ''' DrugTestViolationLetterDataTableRow.
    ''' </summary>
    Public ReadOnly Property DrugTestViolationLetterDataTable As DrugTestViolationLetterDataTableDataTable = AddTable(New DrugTestViolationLetterDataTableDataTable())
    Public Sub New()
        DataSetName = "dsDrugTestViolationLetter"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DrugTestViolationLetterDataTableDataTable
        Inherits ReportDataTable(Of DrugTestViolationLetterDataTableRow)
        Public Sub New()
            MyBase.New("DrugTestViolationLetterDataTable")
        End Sub
    End Class
    Public Class DrugTestViolationLetterDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsEmployeeActivityReport
    Inherits DataSet
    ''' <summary>
    ''' ActivityLog is added first, at Tables(0), and ActivityLogReportNewDataTable second, at
    ''' Tables(1); the first property has no DataTable suffix and the second has one.
    ''' </summary>
    Public ReadOnly Property ActivityLog As ActivityLogDataTable = AddTable(New ActivityLogDataTable())
    Public ReadOnly Property ActivityLogReportNewDataTable As ActivityLogReportNewDataTableDataTable = AddTable(New ActivityLogReportNewDataTableDataTable())
    Public Sub New()
        DataSetName = "dsEmployeeActivityReport"
    End Sub
    ''' <summary>
    ''' This method is called twice during construction, once for each table, in the order the
    ''' properties are declared.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ActivityLogDataTable
        Inherits ReportDataTable(Of ActivityLogRow)
        Public Sub New()
            MyBase.New("ActivityLog")
        End Sub
    End Class
    Public Class ActivityLogRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class ActivityLogReportNewDataTableDataTable
        Inherits ReportDataTable(Of ActivityLogReportNewDataTableRow)
        Public Sub New()
            MyBase.New("ActivityLogReportNewDataTable")
        End Sub
    End Class
    Public Class ActivityLogReportNewDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsEmployeePermissionDetailReport
    Inherits DataSet
    ''' <summary>
    ''' Four tables in declaration order: EmployeesDataTable at 0, ManagerContractsDataTable at 1,
    ''' PermissionsDataTable at 2 and SpecialistContractsDataTable at 3.
    ''' </summary>
    Public ReadOnly Property EmployeesDataTable As EmployeesDataTableDataTable = AddTable(New EmployeesDataTableDataTable())
    Public ReadOnly Property ManagerContractsDataTable As ManagerContractsDataTableDataTable = AddTable(New ManagerContractsDataTableDataTable())
    Public ReadOnly Property PermissionsDataTable As PermissionsDataTableDataTable = AddTable(New PermissionsDataTableDataTable())
    Public ReadOnly Property SpecialistContractsDataTable As SpecialistContractsDataTableDataTable = AddTable(New SpecialistContractsDataTableDataTable())
    Public Sub New()
        DataSetName = "dsEmployeePermissionDetailReport"
    End Sub
    ''' <summary>
    ''' This method runs once per table, four times in all, before DataSetName is set.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class EmployeesDataTableDataTable
        Inherits ReportDataTable(Of EmployeesDataTableRow)
        Public Sub New()
            MyBase.New("EmployeesDataTable")
        End Sub
    End Class
    Public Class EmployeesDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class ManagerContractsDataTableDataTable
        Inherits ReportDataTable(Of ManagerContractsDataTableRow)
        Public Sub New()
            MyBase.New("ManagerContractsDataTable")
        End Sub
    End Class
    Public Class ManagerContractsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class PermissionsDataTableDataTable
        Inherits ReportDataTable(Of PermissionsDataTableRow)
        Public Sub New()
            MyBase.New("PermissionsDataTable")
        End Sub
    End Class
    Public Class PermissionsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class SpecialistContractsDataTableDataTable
        Inherits ReportDataTable(Of SpecialistContractsDataTableRow)
        Public Sub New()
            MyBase.New("SpecialistContractsDataTable")
        End Sub
    End Class
    Public Class SpecialistContractsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsEmployeeTimeReport
    Inherits DataSet
    ''' <summary>
    ''' A single DataTable1 for dsEmployeeTimeReport.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsEmployeeTimeReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsFleetMaintServiceRecordReport
    Inherits DataSet
    ''' <summary>
    ''' The property FleetMaintServiceRecords has no DataTable suffix; its type is
    ''' FleetMaintServiceRecordsDataTable, whose rows are FleetMaintServiceRecordsRow.
    ''' </summary>
    Public ReadOnly Property FleetMaintServiceRecords As FleetMaintServiceRecordsDataTable = AddTable(New FleetMaintServiceRecordsDataTable())
    Public Sub New()
        DataSetName = "dsFleetMaintServiceRecordReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class FleetMaintServiceRecordsDataTable
        Inherits ReportDataTable(Of FleetMaintServiceRecordsRow)
        Public Sub New()
            MyBase.New("FleetMaintServiceRecords")
        End Sub
    End Class
    Public Class FleetMaintServiceRecordsRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsGARVINEXVendorAuditReport
    Inherits DataSet
    ''' <summary>
    ''' This set's only table is added here, at Tables(0), and the property returns that same
    ''' instance.
    ''' </summary>
    Public ReadOnly Property GARVINEXVendorAuditDataTable As GARVINEXVendorAuditDataTableDataTable = AddTable(New GARVINEXVendorAuditDataTableDataTable())
    Public Sub New()
        DataSetName = "dsGARVINEXVendorAuditReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class GARVINEXVendorAuditDataTableDataTable
        Inherits ReportDataTable(Of GARVINEXVendorAuditDataTableRow)
        Public Sub New()
            MyBase.New("GARVINEXVendorAuditDataTable")
        End Sub
    End Class
    Public Class GARVINEXVendorAuditDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsHAZMATExpiringReport
    Inherits DataSet
    ''' <summary>
    ''' DataTable1 is once more the lone table; its row class DataTable1Row is nested in this set
    ''' alone.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsHAZMATExpiringReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsInvoiceDetailReport
    Inherits DataSet
    ''' <summary>
    ''' InvoiceDetailDataTable here is a different table from InvoiceDetailReportDataTable in
    ''' dsInvoiceReport, which comes next.
    ''' </summary>
    Public ReadOnly Property InvoiceDetailDataTable As InvoiceDetailDataTableDataTable = AddTable(New InvoiceDetailDataTableDataTable())
    Public Sub New()
        DataSetName = "dsInvoiceDetailReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class InvoiceDetailDataTableDataTable
        Inherits ReportDataTable(Of InvoiceDetailDataTableRow)
        Public Sub New()
            MyBase.New("InvoiceDetailDataTable")
        End Sub
    End Class
    Public Class InvoiceDetailDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsInvoiceReport
    Inherits DataSet
    ''' <summary>
    ''' InvoiceDetailReportDataTable is declared first, so it is Tables(0), and
    ''' InvoiceReportDataTable follows at Tables(1).
    ''' </summary>
    Public ReadOnly Property InvoiceDetailReportDataTable As InvoiceDetailReportDataTableDataTable = AddTable(New InvoiceDetailReportDataTableDataTable())
    Public ReadOnly Property InvoiceReportDataTable As InvoiceReportDataTableDataTable = AddTable(New InvoiceReportDataTableDataTable())
    Public Sub New()
        DataSetName = "dsInvoiceReport"
    End Sub
    ''' <summary>
    ''' Two calls pass through this method, and the detail table goes in before the report table
    ''' because it is declared first.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class InvoiceDetailReportDataTableDataTable
        Inherits ReportDataTable(Of InvoiceDetailReportDataTableRow)
        Public Sub New()
            MyBase.New("InvoiceDetailReportDataTable")
        End Sub
    End Class
    Public Class InvoiceDetailReportDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class InvoiceReportDataTableDataTable
        Inherits ReportDataTable(Of InvoiceReportDataTableRow)
        Public Sub New()
            MyBase.New("InvoiceReportDataTable")
        End Sub
    End Class
    Public Class InvoiceReportDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsLiveMVRListing
    Inherits DataSet
    ''' <summary>
    ''' LiveMVRDataTable is the single table, built anew for each dsLiveMVRListing.
    ''' </summary>
    Public ReadOnly Property LiveMVRDataTable As LiveMVRDataTableDataTable = AddTable(New LiveMVRDataTableDataTable())
    Public Sub New()
        DataSetName = "dsLiveMVRListing"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class LiveMVRDataTableDataTable
        Inherits ReportDataTable(Of LiveMVRDataTableRow)
        Public Sub New()
            MyBase.New("LiveMVRDataTable")
        End Sub
    End Class
    Public Class LiveMVRDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsMaintenanceSchedulesReport
    Inherits DataSet
    ''' <summary>
    ''' The property MaintenanceSchedules returns MaintenanceSchedulesDataTable; the name argument
    ''' is the same word as the property.
    ''' </summary>
    Public ReadOnly Property MaintenanceSchedules As MaintenanceSchedulesDataTable = AddTable(New MaintenanceSchedulesDataTable())
    Public Sub New()
        DataSetName = "dsMaintenanceSchedulesReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class MaintenanceSchedulesDataTable
        Inherits ReportDataTable(Of MaintenanceSchedulesRow)
        Public Sub New()
            MyBase.New("MaintenanceSchedules")
        End Sub
    End Class
    Public Class MaintenanceSchedulesRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsPartnerAgreementReport
    Inherits DataSet
    ''' <summary>
    ''' PartnerAgreementDataTable is this set's only table, at Tables(0).
    ''' </summary>
    Public ReadOnly Property PartnerAgreementDataTable As PartnerAgreementDataTableDataTable = AddTable(New PartnerAgreementDataTableDataTable())
    Public Sub New()
        DataSetName = "dsPartnerAgreementReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class PartnerAgreementDataTableDataTable
        Inherits ReportDataTable(Of PartnerAgreementDataTableRow)
        Public Sub New()
            MyBase.New("PartnerAgreementDataTable")
        End Sub
    End Class
    Public Class PartnerAgreementDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsPortalExport
    Inherits DataSet
    ''' <summary>
    ''' VehicleDataTable is added first, at Tables(0), and VehicleServiceItemsDataTable second, at
    ''' Tables(1); both nested types belong to dsPortalExport alone.
    ''' </summary>
    Public ReadOnly Property VehicleDataTable As VehicleDataTableDataTable = AddTable(New VehicleDataTableDataTable())
    Public ReadOnly Property VehicleServiceItemsDataTable As VehicleServiceItemsDataTableDataTable = AddTable(New VehicleServiceItemsDataTableDataTable())
    Public Sub New()
        DataSetName = "dsPortalExport"
    End Sub
    ''' <summary>
    ''' The two initializers call this method in declaration order, so the vehicle table always
    ''' comes before its service items.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class VehicleDataTableDataTable
        Inherits ReportDataTable(Of VehicleDataTableRow)
        Public Sub New()
            MyBase.New("VehicleDataTable")
        End Sub
    End Class
    Public Class VehicleDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class VehicleServiceItemsDataTableDataTable
        Inherits ReportDataTable(Of VehicleServiceItemsDataTableRow)
        Public Sub New()
            MyBase.New("VehicleServiceItemsDataTable")
        End Sub
    End Class
    Public Class VehicleServiceItemsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsPositiveDrugTestReport
    Inherits DataSet
    ''' <summary>
    ''' One DataTable1 for dsPositiveDrugTestReport, reached through this property or through
    ''' Tables(0).
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsPositiveDrugTestReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsProspectContactDetailReport
    Inherits DataSet
    ''' <summary>
    ''' ProspectContactDetailDataTable is the only table here; its rows are
    ''' ProspectContactDetailDataTableRow.
    ''' </summary>
    Public ReadOnly Property ProspectContactDetailDataTable As ProspectContactDetailDataTableDataTable = AddTable(New ProspectContactDetailDataTableDataTable())
    Public Sub New()
        DataSetName = "dsProspectContactDetailReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ProspectContactDetailDataTableDataTable
        Inherits ReportDataTable(Of ProspectContactDetailDataTableRow)
        Public Sub New()
            MyBase.New("ProspectContactDetailDataTable")
        End Sub
    End Class
    Public Class ProspectContactDetailDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsProspectListingReport
    Inherits DataSet
    ''' <summary>
    ''' This set holds only DataTable1, its own nested type, separate from the table of
    ''' dsProspectContactDetailReport above.
    ''' </summary>
    Public ReadOnly Property DataTable1 As DataTable1DataTable = AddTable(New DataTable1DataTable())
    Public Sub New()
        DataSetName = "dsProspectListingReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class DataTable1DataTable
        Inherits ReportDataTable(Of DataTable1Row)
        Public Sub New()
            MyBase.New("DataTable1")
        End Sub
    End Class
    Public Class DataTable1Row
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsSPHRecord
    Inherits DataSet
    ''' <summary>
    ''' SPHRecordDataTable is the single table of dsSPHRecord.
    ''' </summary>
    Public ReadOnly Property SPHRecordDataTable As SPHRecordDataTableDataTable = AddTable(New SPHRecordDataTableDataTable())
    Public Sub New()
        DataSetName = "dsSPHRecord"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class SPHRecordDataTableDataTable
        Inherits ReportDataTable(Of SPHRecordDataTableRow)
        Public Sub New()
            MyBase.New("SPHRecordDataTable")
        End Sub
    End Class
    Public Class SPHRecordDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsSPHRequestReport
    Inherits DataSet
    ''' <summary>
    ''' SPHRequestDataTable is the only table here, distinct from SPHRecordDataTable in the set
    ''' above.
    ''' </summary>
    Public ReadOnly Property SPHRequestDataTable As SPHRequestDataTableDataTable = AddTable(New SPHRequestDataTableDataTable())
    Public Sub New()
        DataSetName = "dsSPHRequestReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class SPHRequestDataTableDataTable
        Inherits ReportDataTable(Of SPHRequestDataTableRow)
        Public Sub New()
            MyBase.New("SPHRequestDataTable")
        End Sub
    End Class
    Public Class SPHRequestDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsSalesLeadServiceItems
    Inherits DataSet
    ''' <summary>
    ''' The property is named ContractServiceItemsDataTable even though the set is
    ''' dsSalesLeadServiceItems, and its type is this set's own nested class.
    ''' </summary>
    Public ReadOnly Property ContractServiceItemsDataTable As ContractServiceItemsDataTableDataTable = AddTable(New ContractServiceItemsDataTableDataTable())
    Public Sub New()
        DataSetName = "dsSalesLeadServiceItems"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class ContractServiceItemsDataTableDataTable
        Inherits ReportDataTable(Of ContractServiceItemsDataTableRow)
        Public Sub New()
            MyBase.New("ContractServiceItemsDataTable")
        End Sub
    End Class
    Public Class ContractServiceItemsDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsTier1CustomerReport
    Inherits DataSet
    ''' <summary>
    ''' Tier1CustomerDataTable is the set's lone table, at Tables(0).
    ''' </summary>
    Public ReadOnly Property Tier1CustomerDataTable As Tier1CustomerDataTableDataTable = AddTable(New Tier1CustomerDataTableDataTable())
    Public Sub New()
        DataSetName = "dsTier1CustomerReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class Tier1CustomerDataTableDataTable
        Inherits ReportDataTable(Of Tier1CustomerDataTableRow)
        Public Sub New()
            MyBase.New("Tier1CustomerDataTable")
        End Sub
    End Class
    Public Class Tier1CustomerDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsTrainingQuizResultReport
    Inherits DataSet
    ''' <summary>
    ''' TrainingCertDataTable is added first, at Tables(0), and TrainingQuizResults second, at
    ''' Tables(1); only the first property carries the DataTable suffix.
    ''' </summary>
    Public ReadOnly Property TrainingCertDataTable As TrainingCertDataTableDataTable = AddTable(New TrainingCertDataTableDataTable())
    Public ReadOnly Property TrainingQuizResults As TrainingQuizResultsDataTable = AddTable(New TrainingQuizResultsDataTable())
    Public Sub New()
        DataSetName = "dsTrainingQuizResultReport"
    End Sub
    ''' <summary>
    ''' Both tables of this set pass through this method in turn, each appended after the last.
    ''' </summary>
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class TrainingCertDataTableDataTable
        Inherits ReportDataTable(Of TrainingCertDataTableRow)
        Public Sub New()
            MyBase.New("TrainingCertDataTable")
        End Sub
    End Class
    Public Class TrainingCertDataTableRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class TrainingQuizResultsDataTable
        Inherits ReportDataTable(Of TrainingQuizResultsRow)
        Public Sub New()
            MyBase.New("TrainingQuizResults")
        End Sub
    End Class
    Public Class TrainingQuizResultsRow
        Inherits DataRow
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class

Partial Public Class dsVendorExportReport
    Inherits DataSet
    ''' <summary>
    ''' The property Vendor returns VendorDataTable, whose rows are VendorRow; it is the only table
    ''' of dsVendorExportReport.
    ''' </summary>
    Public ReadOnly Property Vendor As VendorDataTable = AddTable(New VendorDataTable())
    Public Sub New()
        DataSetName = "dsVendorExportReport"
    End Sub
    Private Function AddTable(Of T As DataTable)(table As T) As T
        Tables.Add(table)
        Return table
    End Function
    Public Class VendorDataTable
        Inherits ReportDataTable(Of VendorRow)
        Public Sub New()
            MyBase.New("Vendor")
        End Sub
    End Class
    Public Class VendorRow
        Inherits DataRow
        ''' <summary>
        ''' As with every row class in this file, this constructor is Friend, so only code in this
        ''' assembly can call it.
        ''' </summary>
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
