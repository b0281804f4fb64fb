Partial Public Class dsMVRByState
    Inherits Global.System.Data.DataSet

    Partial Public Class MVRByStateRow
        Inherits Global.System.Data.DataRow

        Private tableMVRByState As MVRByStateDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property LicenseStatusDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.LicenseStatusDescColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LicenseStatusDesc' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.LicenseStatusDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property aamvaCommercialLicenseStatus() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.aamvaCommercialLicenseStatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aamvaCommercialLicenseStatus' in table 'MVRByState' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.aamvaCommercialLicenseStatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property CommercialLicenseStatusCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.CommercialLicenseStatusCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommercialLicenseStatusCode' in table 'MVRByState' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.CommercialLicenseStatusCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property CommercialLicenseStatusDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.CommercialLicenseStatusDescColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommercialLicenseStatusDesc' in table 'MVRByState' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.CommercialLicenseStatusDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property IssueDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.IssueDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssueDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.IssueDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property ExpirationDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.ExpirationDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpirationDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.ExpirationDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property OriginalIssueDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.OriginalIssueDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OriginalIssueDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.OriginalIssueDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property LicenseClass() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.LicenseClassColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LicenseClass' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.LicenseClassColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property LicenseTypeCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.LicenseTypeCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LicenseTypeCode' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.LicenseTypeCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property LicenseTypeDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.LicenseTypeDescColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LicenseTypeDesc' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.LicenseTypeDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Street() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.StreetColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Street' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.StreetColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.CityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.StateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.ZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property ExpirationExemptionCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.ExpirationExemptionCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpirationExemptionCode' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.ExpirationExemptionCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property ExpirationExemptionDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.ExpirationExemptionDescColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpirationExemptionDesc' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.ExpirationExemptionDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MIlitaryCode() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MIlitaryCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIlitaryCode' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MIlitaryCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MedicalCertificationDrivingType() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MedicalCertificationDrivingTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MedicalCertificationDrivingType' in table 'MVRByState' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MedicalCertificationDrivingTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MedicalCerifyDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MedicalCerifyDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MedicalCerifyDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MedicalCerifyDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Restrictions() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.RestrictionsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restrictions' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.RestrictionsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCDrivingType() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCDrivingTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCDrivingType' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCDrivingTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCValid() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCValidColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCValid' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMVRByState.MCValidColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCCertifyDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCCertifyDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCCertifyDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MCCertifyDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCUnder21() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCUnder21Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCUnder21' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableMVRByState.MCUnder21Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminationDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminationDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminationDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MCExaminationDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExpirationDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExpirationDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExpirationDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MCExpirationDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerFirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerFirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerFirstName' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerFirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerMiddleName() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerMiddleNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerMiddleName' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerMiddleNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerLastName() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerLastNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerLastName' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerLastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerSuffixName() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerSuffixNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerSuffixName' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerSuffixNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerPhoneNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerPhoneNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerPhoneNumber' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerPhoneNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerCertificateNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerCertificateNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerCertificateNumber' in table 'MVRByState' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerCertificateNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerCertificateJurisdiction() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerCertificateJurisdictionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerCertificateJurisdiction' in table 'MVRByState' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerCertificateJurisdictionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCExaminerRegistrationNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCExaminerRegistrationNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCExaminerRegistrationNumber' in table 'MVRByState' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCExaminerRegistrationNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCWaiverEffectiveDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCWaiverEffectiveDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCWaiverEffectiveDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MCWaiverEffectiveDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCWaiverExpirationDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCWaiverExpirationDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCWaiverExpirationDate' in table 'MVRByState' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMVRByState.MCWaiverExpirationDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property MCVarianceExpirationDuration() As String
            Get
                Try
                    Return CType(Me(Me.tableMVRByState.MCVarianceExpirationDurationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MCVarianceExpirationDuration' in table 'MVRByState' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMVRByState.MCVarianceExpirationDurationColumn) = value
            End Set
        End Property

    End Class

End Class
