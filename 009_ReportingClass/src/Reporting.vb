' Builds Crystal Reports documents from typed datasets and places images into their picture
' objects. Each report function fills a dataset through a table adapter, binds it to the report,
' sets header text and a logo where the report has them, and then prints the report or returns the
' dataset, the report, a viewer or PDF bytes, depending on a numeric code. Images come from a file
' path, raw or base64 bytes, or database rows. They all go through SetPicture, which scales the
' image to fit a size in twips and writes a PNG. The picture box and its linked formula are then
' set to show that PNG. StreamToByteArray and its Excel twin export an already built report to
' bytes.
Imports System.Drawing
Imports System.Globalization
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Svg
Imports System.Text.RegularExpressions

Partial Public Class Reporting

    ''' <summary>
    ''' Fits imgOriginal inside MaxSize (twips) while keeping its aspect ratio, saves the result as
    ''' FilePath plus ".png", sizes PictureBox to match, and points LinkedFormula at the PNG. A zero
    ''' width or height in MaxSize is replaced by the picture box's own width or height.
    ''' </summary>
    Private Shared Sub SetPicture(ByVal PictureBox As PictureObject, ByVal LinkedFormula As FormulaFieldDefinition, ByVal FilePath As String, ByVal imgOriginal As Image, ByVal MaxSize As Size, ByVal CenterImage As Boolean)
        If MaxSize.Width = 0 Then
            MaxSize.Width = PictureBox.Width
        End If
        If MaxSize.Height = 0 Then
            MaxSize.Height = PictureBox.Height
        End If

        ' These stay 0 if anything in the Try block throws. The empty Catch swallows the
        ' exception, so the picture box is then sized 0 by 0.
        Dim width As Integer = 0
        Dim height As Integer = 0

        Dim g As Graphics = Nothing
        Dim g2 As Graphics = Nothing
        Dim imgNew As Image = Nothing

        Try
            ' This Graphics is used only to read the source's DPI, so sizes are normalised to 96
            ' dpi. For example, a 3000 px wide image at 300 dpi counts as 960 px, 10 inches and
            ' 14400 twips.
            g2 = Graphics.FromImage(imgOriginal)

            'pixel size of the image
            Dim pxWidth As Double = imgOriginal.Width * (96 / g2.DpiX)
            Dim pxHeight As Double = imgOriginal.Height * (96 / g2.DpiY)

            'size in inches
            Dim inWidth As Double = pxWidth / 96
            Dim inHeight As Double = pxHeight / 96

            'size in twips
            Dim twWidth As Double = inWidth * 1440
            Dim twHeight As Double = inHeight * 1440

            'MaxSize sizes
            Dim tempWidth As Double = MaxSize.Width
            Dim tempHeight As Double = MaxSize.Height

            'resize to scale
            Dim twScaleWidth As Double = tempWidth / 1440
            ' Despite the prefix, twScale* now holds the limit in inches (twips / 1440) and
            ' pxScale* holds it in pixels at 96 dpi.
            Dim twScaleHeight As Double = tempHeight / 1440

            'size in pixels
            Dim pxScaleWidth As Double = twScaleWidth * 96
            Dim pxScaleHeight As Double = twScaleHeight * 96

            'aspect ratio
            Dim aspectRatio As Double = pxWidth / pxHeight

            ' First the image is fitted to the limit height; if that is too wide, it is fitted to
            ' the limit width instead. Example: a 960x480 px image with a limit of 4860x1440 twips
            ' gives aspect 2 and a tempWidth of 2880, which is within 4860. So pxScale becomes
            ' 192x96.
            tempWidth = tempHeight * aspectRatio
            If tempWidth > MaxSize.Width Then
                tempWidth = MaxSize.Width
                tempHeight = tempWidth / aspectRatio
                twScaleHeight = twScaleWidth / aspectRatio
                pxScaleHeight = pxScaleWidth / aspectRatio
            Else
                twScaleWidth = twScaleHeight * aspectRatio
                pxScaleWidth = pxScaleHeight * aspectRatio
            End If


            'new scaled image ratios
            Dim ratioWidth As Double = pxScaleWidth / pxWidth
            ' Ratios of target size to source size. In the example above both are 192/960 = 96/480
            ' = 0.2.
            Dim ratioHeight As Double = pxScaleHeight / pxHeight

            'come to a common scale ratio
            If ratioWidth > 1 Then
                ' Enlargement is prevented: after these two clamps neither ratio is above 1.
                ' Example: a 96x48 px image under the same limit gives ratios of 2 and 2, which
                ' clamp to 1 and 1. The image keeps its 96x48 px, or 1440x720 twips.
                ratioHeight = ratioHeight / ratioWidth
                ratioWidth = 1
            End If
            If ratioHeight > 1 Then
                ratioWidth = ratioWidth / ratioHeight
                ratioHeight = 1
            End If

            ' The same ratios scale every unit. The pixel size sets the new bitmap and the twip
            ' size sets the picture box. In the example this gives 192x96 px and 2880x1440 twips.
            pxWidth *= ratioWidth
            pxHeight *= ratioHeight
            inWidth *= ratioWidth
            inHeight *= ratioHeight
            twWidth *= ratioWidth
            twHeight *= ratioHeight

            ' CInt rounds to the nearest integer rather than truncating.
            width = CInt(twWidth)
            height = CInt(twHeight)

            imgNew = New Bitmap(CInt(pxWidth), CInt(pxHeight))

            'create the graphic container
            g = System.Drawing.Graphics.FromImage(imgNew)
            ' The scale transform shrinks the drawing of the full source at the origin into the
            ' smaller bitmap. Clearing to white first means transparent areas of the source come
            ' out white in the PNG.
            g.PixelOffsetMode = Drawing.Drawing2D.PixelOffsetMode.HighQuality
            g.ScaleTransform(CSng(ratioWidth), CSng(ratioHeight))
            g.Clear(Color.White)
            g.DrawImage(imgOriginal, New Point(0, 0))

            ' The .png is appended rather than replacing the extension, so C:\Temp\logo.jpg is
            ' saved as C:\Temp\logo.jpg.png and the source file is left untouched.
            FilePath &= ".png"

            imgNew.Save(FilePath)

        Catch

        Finally
            ' imgOriginal is not disposed here; the caller that created it owns it.
            If g2 IsNot Nothing Then
                g2.Dispose()
            End If
            If g IsNot Nothing Then
                g.Dispose()
            End If
            If imgNew IsNot Nothing Then
                imgNew.Dispose()
            End If

        End Try
        ' Disabling CanGrow keeps the box at the computed twip size instead of letting the report
        ' enlarge it.
        PictureBox.ObjectFormat.EnableCanGrow = False
        PictureBox.Width = width
        PictureBox.Height = height
        If CenterImage Then
            ' Places the picture's centre at 5500 twips. A 2880-twip-wide picture gets Left = 5500
            ' - 1440 = 4060.
            PictureBox.Left = CInt(5500 - (width / 2))
        End If

        ' The surrounding double quotes make the formula a string literal, so the report evaluates
        ' it to the PNG's path.
        LinkedFormula.Text = """" & FilePath & """"

    End Sub

    ''' <summary>
    ''' Loads the image from disk and passes the same path on, so the PNG is written beside the
    ''' source file.
    ''' </summary>
    Private Shared Sub SetPicture(ByVal PictureBox As PictureObject, ByVal LinkedFormula As FormulaFieldDefinition, ByVal FilePath As String, ByVal MaxSize As Size, ByVal CenterImage As Boolean)

        Using tImage As Image = Image.FromFile(FilePath)

            ' The working copy is made as a Bitmap; both it and the loaded image are disposed when
            ' the scaling call returns.
            Using imgOriginal As New Bitmap(tImage)
                SetPicture(PictureBox, LinkedFormula, FilePath, imgOriginal, MaxSize, CenterImage)
            End Using


        End Using
    End Sub

    Private Overloads Shared Sub SetPictureToLogo(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, MaxSize As Size)
        ' The logo path comes from the cached company settings, not from the report's data.
        Dim companySettings As Logic.CompanySettings = Logic.CompanySettings.LoadCached()
        Dim filePath = companySettings.logoFilePath
        SetPicture(PictureBox, LinkedFormula, filePath, MaxSize, False)
    End Sub

    ''' <summary>
    ''' The default width of 4860 twips is 3.375 inches. Height 0 means the picture box's current
    ''' height is used as the limit.
    ''' </summary>
    Public Overloads Shared Sub SetPictureToLogo(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, Optional MaxWidth As Integer = 4860)
        SetPictureToLogo(PictureBox, LinkedFormula, New Size(MaxWidth, 0))
    End Sub

    ''' <summary>
    ''' Accepts either raw image bytes or data-URL/base64 text, draws the image into the report, and
    ''' returns the path of the generated PNG. It returns Nothing when Data is Nothing or decoding
    ''' raises ArgumentException.
    ''' </summary>
    Public Overloads Shared Function SetPictureFromData(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, Data() As Byte, MaxSize As Size) As String
        If Data Is Nothing Then
            Return Nothing
        End If

        'find the base64 encoded data and convert it
        Dim metaType As String = "auto"
        Dim metaData As String = System.Text.Encoding.ASCII.GetString(Data)
        ' The optional "data:" prefix is skipped. Group 1 captures the MIME type up to ";base64,"
        ' and group 2 captures the payload, so "data:image/png;base64,AAAA" yields image/png and
        ' AAAA.
        Dim match = New Regex("^(?:data:)?(.*?);base64,(.*?)$").Match(metaData)
        If match.Groups.Count = 3 Then
            metaType = match.Groups(1).Value
            metaData = match.Groups(2).Value
            ' Pads the base64 text to a multiple of 4 with '=' so Convert.FromBase64String accepts
            ' it. A length of 10 gets (4 - 2) Mod 4 = 2 characters, giving 12; a length of 12 gets
            ' (4 - 0) Mod 4 = 0.
            metaData = metaData.PadRight(metaData.Length + (4 - metaData.Length Mod 4) Mod 4, "="c)
            Data = Convert.FromBase64String(metaData)
        End If

        ' read byte array into stream
        Dim ms As New System.IO.MemoryStream(Data)
        Dim img As Image

        Try
            ' SVG data is rendered to a bitmap by the Svg library. Every other type, including
            ' "auto", is decoded by Image.FromStream, which detects the format from the bytes.
            If metaType = "image/svg+xml" Then
                Dim svgDoc As SvgDocument = SvgDocument.Open(Of SvgDocument)(ms)
                If svgDoc.Width.Value = 0.0F Then
                    img = New Bitmap(0, 0)
                Else
                    img = svgDoc.Draw()
                End If
            ElseIf metaType = "auto" Then
                img = Image.FromStream(ms)
            Else
                img = Image.FromStream(ms)
            End If
        Catch ex As ArgumentException
            Return Nothing
        End Try

        ' GetTempFileName creates an empty file with a unique name, and SetPicture writes the PNG
        ' to that name plus ".png". The empty placeholder is deleted afterwards, but the PNG is
        ' kept because the report formula refers to it, and its path is returned.
        Dim filePath = System.IO.Path.GetTempFileName()
        SetPicture(PictureBox, LinkedFormula, filePath, img, MaxSize, False)
        img?.Dispose()
        System.IO.File.Delete(filePath)
        Return filePath & ".png"

    End Function

    ''' <summary>
    ''' The default limit is 4860 twips wide by 2400 twips (about 1.67 inches) high.
    ''' </summary>
    Public Overloads Shared Function SetPictureFromData(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, Data() As Byte, Optional MaxWidth As Integer = 4860) As String
        Return SetPictureFromData(PictureBox, LinkedFormula, Data, New Size(MaxWidth, 2400))
    End Function

    ''' <summary>
    ''' Reads the stored signature text for SignatureId and hands its ASCII bytes to
    ''' SetPictureFromData, which expects base64 or data-URL text. When the value converts to an
    ''' empty string, the picture object and formula are left as the template has them.
    ''' </summary>
    Public Overloads Shared Sub SetPictureToSignature(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, SignatureId As Integer, MaxSize As Size)

        'string and connetion for select
        Using Connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            Connection.Open()
            Dim cmdString As String = "SELECT data FROM OBDAVIO_DriverPortal.dbo.web_signature WHERE ID=@sigId"
            Dim command As New SqlClient.SqlCommand(cmdString, Connection)
            ' SignatureId is bound as a parameter rather than concatenated into the SQL text.
            command.Parameters.AddWithValue("sigId", SignatureId)

            Dim sdata As String = Logic.Conversion.ToString(command.ExecuteScalar)

            'base64 encoded content will come back based upon api docs
            If sdata.Length > 0 Then
                Dim tBstr() As Byte = System.Text.Encoding.ASCII.GetBytes(CStr(command.ExecuteScalar()))
                SetPictureFromData(PictureBox, LinkedFormula, tBstr, MaxSize)
            End If

        End Using

    End Sub

    ''' <summary>
    ''' The client logo gets a smaller default box of 3500 x 1200 twips.
    ''' </summary>
    Public Overloads Shared Sub SetPictureToClientLogo(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, ContractID As Integer, Optional MaxWidth As Integer = 3500)
        Dim s = New Size(MaxWidth, 1200)
        SetPictureToClientLogo(PictureBox, LinkedFormula, ContractID, s)
    End Sub
    ''' <summary>
    ''' Loads the contract's logo bytes, writes them to a file in the temp folder, then scales and
    ''' centres the image horizontally in the report.
    ''' </summary>
    Public Overloads Shared Sub SetPictureToClientLogo(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, ContractID As Integer, MaxSize As Size)

        'string and connetion for select
        Using Connection As New SqlClient.SqlConnection(Logic.Database.ConnectionString)
            Connection.Open()
            Dim cmdString As String = "SELECT clientLogo FROM ServiceContractDriverAppData WHERE ServiceContractID=@ContractID"
            Dim command As New SqlClient.SqlCommand(cmdString, Connection)
            command.Parameters.AddWithValue("ContractID", ContractID)
            Dim ClientLogo As SqlClient.SqlDataReader
            ClientLogo = command.ExecuteReader

            If ClientLogo.Read Then
                ' When no row is found or the column is NULL, nothing is changed and the
                ' template's picture remains.
                If Not ClientLogo.Item("clientLogo") Is DBNull.Value Then
                    Dim binaryData() As Byte = CType(ClientLogo.Item("clientLogo"), Byte())
                    Dim fs As System.IO.FileStream
                    Dim SigStream As New System.IO.MemoryStream(binaryData)
                    Dim tPath As String
                    tPath = System.IO.Path.GetTempPath
                    ' The file name is fixed, and FileMode.Create replaces any earlier file of
                    ' that name. The bytes are read by content, not by the .jpg extension, and the
                    ' PNG ends up as logo.jpg.png in the temp folder.
                    tPath &= "logo.jpg"
                    fs = New System.IO.FileStream(tPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    SigStream.WriteTo(fs)
                    fs.Close()
                    SigStream.Close()
                    binaryData = Nothing
                    SigStream = Nothing
                    ' CenterImage is True only for client logos, so only they are centred.
                    SetPicture(PictureBox, LinkedFormula, tPath, MaxSize, True)
                End If
            End If
            ClientLogo.Close()


        End Using
    End Sub

    ''' <summary>
    ''' Signatures default to 4860 x 1200 twips.
    ''' </summary>
    Public Overloads Shared Sub SetPictureToSignature(ByVal PictureBox As PictureObject, LinkedFormula As FormulaFieldDefinition, SignatureId As Integer, Optional MaxWidth As Integer = 4860)
        Dim MaxSize As New Size(MaxWidth, 1200)
        SetPictureToSignature(PictureBox, LinkedFormula, SignatureId, MaxSize)
    End Sub

    ''' <summary>
    ''' Exports the report as PDF and reads the whole stream into an array sized to the stream's
    ''' length with a single Read.
    ''' </summary>
    Public Shared Function StreamToByteArray(ByVal Report As ReportClass) As Byte()
        Dim s As IO.Stream
        s = Report.ExportToStream(ExportFormatType.PortableDocFormat)
        Dim blob(CInt(s.Length) - 1) As Byte
        s.Read(blob, 0, CInt(s.Length))
        Return blob
    End Function

    ''' <summary>
    ''' The same as StreamToByteArray, but exports in Excel format.
    ''' </summary>
    Public Shared Function StreamToByteArrayExcel(ByVal Report As ReportClass) As Byte()
        Dim s As IO.Stream
        s = Report.ExportToStream(ExportFormatType.Excel)
        Dim blob(CInt(s.Length) - 1) As Byte
        s.Read(blob, 0, CInt(s.Length))
        Return blob
    End Function

    ''' <summary>
    ''' ReturnObject selects the result: 0 with Preview False prints the report and returns Nothing,
    ''' 1 returns the filled dataset, 2 the report, 3 a ReportViewer showing it, and 4 a tuple of
    ''' PDF length and bytes.
    ''' </summary>
    Public Shared Function DrugTestViolationLetterReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ID As String, ByVal Preview As Boolean, ByRef conn As SqlClient.SqlConnection, ByRef transaction As SqlClient.SqlTransaction, Optional ByVal Export As Boolean = False)
        Dim rpt As New crptDrugTestViolationLetter
        Dim ds As New dsDrugTestViolationLetter
        Dim ta As New dsDrugTestViolationLetterTableAdapters.DrugTestViolationLetterTableAdapter
        ' With constraints off, filling does not fail when rows break the dataset's keys or
        ' constraints.
        ds.EnforceConstraints = False
        ' The adapter runs on the caller's connection and inside its transaction, so the letter
        ' reflects work the caller has not yet committed.
        ta.Connection = conn
        ta.Transaction = transaction
        ta.Fill(ds.DrugTestViolationLetterDataTable, ID)
        rpt.SetDataSource(ds)
        ' PrintToPrinter(1, True, 0, 0) prints one collated copy of all pages to the default
        ' printer, then the report is disposed. ReturnObject 0 with Preview True matches no branch
        ' and ends at the exception.
        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            ' The viewer form holds the report as its source, so the report is not disposed here.
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If
        If ReturnObject = 4 Then
            Dim s As IO.Stream
            ' The stream length is a Long and is narrowed to Integer for the tuple; the report is
            ' disposed once the bytes have been read.
            s = rpt.ExportToStream(ExportFormatType.PortableDocFormat)
            Dim blob(CInt(s.Length) - 1) As Byte
            s.Read(blob, 0, CInt(s.Length))
            rpt.Dispose()
            Return New Tuple(Of Integer, Byte())(s.Length, blob)
        End If
        ' Any code not handled above raises this, as in every report function below.
        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function

    ''' <summary>
    ''' Lists a prospect's service items using the connection string from Setup; it supports codes 0
    ''' to 3 only.
    ''' </summary>
    Public Shared Function ServiceItemsTableReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ID As String, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim rpt As New crptSerivceItemsTableReport
        Dim ds As New dsSalesLeadServiceItems
        Dim ta As New dsSalesLeadServiceItemsTableAdapters.ContractServiceItemsDataTableTableAdapter

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS

        ta.FillByProspectID(ds.ContractServiceItemsDataTable, ID)

        rpt.SetDataSource(ds)
        Dim ro As TextObject

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If


        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function

    ''' <summary>
    ''' Reports over every row the adapter returns, with decrypted licence numbers, company header
    ''' text, the company logo and optional sections.
    ''' </summary>
    Public Shared Function DriverDetail2Report_OBDAVIO(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim rpt As New crptDriverDetail2Report
        Dim ds As New dsDriverDetailReport
        Dim ta As New dsDriverDetailReportTableAdapters.DriverDetailReport2TableAdapter

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.DiverDetailReport2DataTable)

        Dim reportObj As TextObject

        ' Only when encryption is live are the plain DLNumber columns filled from the encrypted
        ' ones; otherwise the stored values are shown as they are.
        If Logic.Database.EncryptionLive Then
            For Each dr As Data.DataRow In ds.DiverDetailReport2DataTable.Rows
                dr("DLNumber") = Logic.StringExtensions.passwordDecrypt(dr.Item("DLNumberCrypt"), Logic.Database.EncryptionKey)
            Next
        End If

        rpt.SetDataSource(ds)
        ' Each named object must exist in the report template and be a text object, or the lookup
        ' or the cast fails.
        reportObj = rpt.ReportDefinition.ReportObjects("Company")
        reportObj.Text = Setup.Header1
        reportObj = rpt.ReportDefinition.ReportObjects("Address")
        reportObj.Text = Setup.Header2
        reportObj = rpt.ReportDefinition.ReportObjects("CityStateZip")
        reportObj.Text = Setup.Header3

        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"))
        ' Export hides Sections 7 and 8, and a normal run shows them. Both cases are set
        ' explicitly, so the result does not depend on the template's setting.
        If Export Then
            rpt.Section8.SectionFormat.EnableSuppress = True
            rpt.Section7.SectionFormat.EnableSuppress = True

        Else
            rpt.Section8.SectionFormat.EnableSuppress = False
            rpt.Section7.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If


        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function

    ''' <summary>
    ''' Driver detail limited to a comma-separated list of contract IDs, which is substituted into
    ''' the adapter's SQL text.
    ''' </summary>
    Public Shared Function DriverDetailReport_OBDAVIO(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ContractIds As String, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim rpt As New crptDriverDetailReport
        Dim ds As New dsDriverDetailReport
        Dim ta As New dsDriverDetailReportTableAdapters.DriverDetailReportTableAdapter

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.DriverDetailReportDataTable, 0)

        ' Keeps only parts that parse as whole numbers, written in invariant form. Input " 12,
        ' abc,7" becomes "12,7", and Nothing or "" becomes an empty list.
        Dim safeIds As New List(Of String)
        For Each idPart As String In If(ContractIds, "").Split(","c)
            Dim idValue As Long
            If Long.TryParse(idPart.Trim(), idValue) Then safeIds.Add(idValue.ToString(CultureInfo.InvariantCulture))
        Next
        ' Replaces the literal @ids token in the command text with that list, then fills the same
        ' table again with the changed query.
        ta.Adapter.SelectCommand.CommandText = ta.Adapter.SelectCommand.CommandText.Replace("@ids", String.Join(",", safeIds))
        ta.Fill(ds.DriverDetailReportDataTable, 0)

        Dim reportObj As TextObject

        If Logic.Database.EncryptionLive Then
            For Each dr As Data.DataRow In ds.DriverDetailReportDataTable.Rows
                ' The SSN is decrypted and then masked, while the licence number is decrypted and
                ' shown in full.
                dr("SSN") = Logic.StringExtensions.MaskSocial(Logic.StringExtensions.passwordDecrypt(dr.Item("SSNCrypt"), Logic.Database.EncryptionKey))
                dr("DLNumber") = Logic.StringExtensions.passwordDecrypt(dr.Item("DLNumberCrypt"), Logic.Database.EncryptionKey)
            Next
        End If

        rpt.SetDataSource(ds)
        reportObj = rpt.ReportDefinition.ReportObjects("Company")
        reportObj.Text = Setup.Header1
        reportObj = rpt.ReportDefinition.ReportObjects("Address")
        reportObj.Text = Setup.Header2
        reportObj = rpt.ReportDefinition.ReportObjects("CityStateZip")
        reportObj.Text = Setup.Header3

        SetPictureToLogo(rpt.ReportDefinition.ReportObjects("Picture1"), rpt.DataDefinition.FormulaFields("LogoPath"))
        If Export Then
            rpt.Section8.SectionFormat.EnableSuppress = True
            rpt.Section7.SectionFormat.EnableSuppress = True

        Else
            rpt.Section8.SectionFormat.EnableSuppress = False
            rpt.Section7.SectionFormat.EnableSuppress = False
        End If

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If


        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function
    ''' <summary>
    ''' Lists IRP/IFTA rows with company header text; Export is accepted but not used.
    ''' </summary>
    Public Shared Function ClientIRPIFTAListingReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim ds As New dsContractRegDocListing
        Dim ta As New dsContractRegDocListingTableAdapters.IRPIFTATableAdapter
        Dim rpt As New crptClientIRPIFTAListingReport

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.IRPIFTADataTable)
        rpt.SetDataSource(ds)
        Dim ro As TextObject
        ro = rpt.ReportDefinition.ReportObjects("Company")
        ro.Text = Setup.Header1
        ro = rpt.ReportDefinition.ReportObjects("Address")
        ro.Text = Setup.Header2
        ro = rpt.ReportDefinition.ReportObjects("CityStateZip")
        ro.Text = Setup.Header3

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If

        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function
    ''' <summary>
    ''' Lists contract registration documents with the same header text as the IRP/IFTA listing.
    ''' </summary>
    Public Shared Function ClientRegDocListingReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)
        Dim ds As New dsContractRegDocListing
        Dim ta As New dsContractRegDocListingTableAdapters.ContractRegDocListingTableAdapter
        Dim rpt As New crptClientRegDocListingReport

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.ContractRegDocListingDataTable)
        rpt.SetDataSource(ds)
        Dim ro As TextObject
        ro = rpt.ReportDefinition.ReportObjects("Company")
        ro.Text = Setup.Header1
        ro = rpt.ReportDefinition.ReportObjects("Address")
        ro.Text = Setup.Header2
        ro = rpt.ReportDefinition.ReportObjects("CityStateZip")
        ro.Text = Setup.Header3

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If

        Throw New ArgumentException("Invalid ReturnObject Number")
    End Function
    ''' <summary>
    ''' Exports a contract's drivers; when encryption is live the SSN is masked and the licence
    ''' number is decrypted.
    ''' </summary>
    Public Shared Function ContractExportDriverReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ContractID As Long, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim ds As New dsContractExportData
        Dim ta As New dsContractExportDataTableAdapters.DriverTableAdapter
        Dim rpt As New crptContractExportDriver

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.DriverDataTable, ContractID)

        If Logic.Database.EncryptionLive Then
            For Each dr As Data.DataRow In ds.DriverDataTable.Rows
                dr("SSN") = Logic.StringExtensions.MaskSocial(Logic.StringExtensions.passwordDecrypt(dr.Item("SSNCrypt"), Logic.Database.EncryptionKey))
                dr("DLNumber") = Logic.StringExtensions.passwordDecrypt(dr.Item("DLNumberCrypt"), Logic.Database.EncryptionKey)
            Next
        End If
        rpt.SetDataSource(ds)

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If
        Throw New ArgumentException("Invalid ReturnObject Number")

    End Function

    ''' <summary>
    ''' Exports a contract's vehicles with no header, logo or decryption steps.
    ''' </summary>
    Public Shared Function ContractExportVehicleReport(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal ContractID As Long, ByVal Preview As Boolean, Optional ByVal Export As Boolean = False)

        Dim ds As New dsContractExportData
        Dim ta As New dsContractExportDataTableAdapters.VehicleTableAdapter
        Dim rpt As New crptContractExportVehicle

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.VehicleDataTable, ContractID)
        rpt.SetDataSource(ds)

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If
        Throw New ArgumentException("Invalid ReturnObject Number")

    End Function
    ''' <summary>
    ''' Builds the certificate for one training record and is the only function here, besides the
    ''' drug-test letter, that offers code 4 for PDF bytes.
    ''' </summary>
    Public Shared Function TrainingQuizCertificateReportPrint(ByRef Setup As SetupClass, ByVal ReturnObject As Integer, ByVal TrainingID As Long, ByVal Preview As Boolean)
        Dim ds As New dsTrainingQuizResultReport
        Dim ta As New dsTrainingQuizResultReportTableAdapters.TrainingCertTableAdapter
        Dim rpt As New crptTrainingQuizCertificate

        ds.EnforceConstraints = False
        ta.Connection.ConnectionString = Setup.CS
        ta.Fill(ds.TrainingCertDataTable, TrainingID)
        rpt.SetDataSource(ds)
        Dim ro As TextObject

        If ReturnObject = 0 And Preview = False Then
            rpt.PrintToPrinter(1, True, 0, 0)
            rpt.Dispose()
            Return Nothing
        End If
        If ReturnObject = 1 Then Return ds
        If ReturnObject = 2 Then Return rpt
        If ReturnObject = 3 Then
            Dim sob As New ReportViewer
            sob.CrystalReportViewer1.ReportSource = rpt
            Return sob
        End If

        If ReturnObject = 4 Then
            Dim s As IO.Stream
            s = rpt.ExportToStream(ExportFormatType.PortableDocFormat)
            Dim blob(CInt(s.Length) - 1) As Byte

            s.Read(blob, 0, CInt(s.Length))
            rpt.Dispose()
            Return New Tuple(Of Integer, Byte())(s.Length, blob)
        End If

        Throw New ArgumentException("Invalid ReturnObject Number")

    End Function

End Class
