' Collects one request's account keys, applicant identity and address, and drug-test order details
' in settable properties, then turns them into an XML BackgroundCheck document and hands it to a
' service call. The payload property builds that document on its first read through _BuildPayload
' and keeps it. Every property should therefore be set before payload is first read, whether
' directly, through Send or through _ThrowEmailedError, because later changes do not reach the
' stored text. Send picks the test or live service by its flag, passes userId, password and the
' stored payload, and returns the service's string result unchanged.
Imports System.Text
Imports Logic

''' <summary>
''' The payload is stored per instance and no member here clears it, so one instance yields one
''' document; a different applicant or order needs a new instance or an explicit _BuildPayload call.
''' </summary>
Public Class BackgroundCheckRequest

    ''' <summary>
    ''' Holds the serialized XML text; Nothing means it has not been built yet.
    ''' </summary>
    Private _payload As String = Nothing
    Public ReadOnly Property payload As String
        Get
            ' Only Nothing triggers the build, so the first read does the work and each later read
            ' returns the same string, even if properties changed in between.
            If _payload Is Nothing Then _BuildPayload()
            Return _payload
        End Get
    End Property
    'keys
    Property userId As String
    ''' <summary>
    ''' Used twice: as the password attribute of the root element and as a separate argument to the
    ''' service call in Send, alongside userId.
    ''' </summary>
    Property password As String
    Property CustomerName As String
    ''' <summary>
    ''' Becomes the account attribute of the root element, while CustomerName goes into the
    ''' recruiterId informational item under Organization.
    ''' </summary>
    Property CustomerOrgId As String
    Property ReferenceId As String
    ''' <summary>
    ''' Written as the idOwner attribute of the screening ReferenceId, which carries
    ''' LocationReferenceId as LocationCode and, only when non-empty, LabAccountNumber as
    ''' LabAccount.
    ''' </summary>
    Property IntegrationPartnerName As String
    Property LocationReferenceId As String
    Property LabAccountNumber As String
    'applicant
    Property ApplicantFirstName As String
    Property ApplicantMiddleName As String
    Property ApplicantLastName As String
    ''' <summary>
    ''' Inserted as given into GovernmentId with issuingAuthority SSN and ApplicantCountry as its
    ''' countryCode; unlike the phone and zip code it is not stripped of non-digits.
    ''' </summary>
    Property ApplicantSSN As String
    Property ApplicantId As String
    ''' <summary>
    ''' Reduced to digits only during the build, and the Telephone element is left out when no
    ''' digits remain.
    ''' </summary>
    Property ApplicantTelephone As String
    Property ApplicantEmail As String
    'address
    Property ApplicantStreet As String
    Property ApplicantStreet2 As String
    Property ApplicantCity As String
    Property ApplicantState As String
    ''' <summary>
    ''' Only its digits are sent, cut to at most the first five.
    ''' </summary>
    Property ApplicantZipCode As String
    Property ApplicantCountry As String

    'drug test information
    Property IgnoredPreviousIds As New List(Of String)
    Property ReasonForTest As String
    Property TestTypePackageCode As String
    ''' <summary>
    ''' Written as a CollectionDate with dateDescription expirationDate only when it is earlier than
    ''' NullDate; otherwise that element is omitted.
    ''' </summary>
    Property ExpirationDate As Date
    ''' <summary>
    ''' Chooses between the two payload shapes. VB string comparison treats Nothing as equal to an
    ''' empty string, so both Nothing and empty take the branch without a dotAgency IdValue.
    ''' </summary>
    Property DotAgency As String
    ''' <summary>
    ''' Serialized as 1 when True and 0 when False in the observedCollectionRequired IdValue.
    ''' </summary>
    Property ObservedCollectionRequired As Boolean

    ''' <summary>
    ''' Reads payload, so a call builds the document if it is not built yet. True routes to
    ''' TestServiceNew, and the default False routes to LiveServiceNew, both with the same
    ''' credentials and payload.
    ''' </summary>
    Function Send(Optional testMode As Boolean = False) As String

        If testMode Then
            Return TestServiceNew.BackgroundCheck(userId, password, payload)

        Else
            Return LiveServiceNew.BackgroundCheck(userId, password, payload)
        End If
    End Function

    Function SendAsync(Optional testMode As Boolean = False) As Task(Of String)
        If testMode Then

        Else

        End If
    End Function

    ''' <summary>
    ''' Builds _payload from the current property values. Besides the lazy call from the payload
    ''' getter, a direct call replaces the stored text with a fresh build, which is the only way
    ''' shown to pick up changed properties.
    ''' </summary>
    Sub _BuildPayload()

        ' If() turns Nothing into an empty string, then every non-digit character is removed. For
        ' example, "(555) 123-4567" gives "5551234567", while a missing number or one with no
        ' digits gives an empty string.
        Dim justDigits = RegularExpressions.Regex.Replace(If(ApplicantTelephone, ""), "[^\d]", "")
        ' Keeps only the digits, pads them with five spaces, takes the left five characters and
        ' trims the padding. For example, "12345-6789" becomes "123456789", which gives "12345";
        ' "123" gives "123"; an empty or missing zip code gives an empty string.
        Dim strippedZip = Left(RegularExpressions.Regex.Replace(If(ApplicantZipCode, ""), "[^\d]", "") & "     ", 5).Trim

        ' The DOT branch adds one extra IdValue; everything else in the two literals is identical.
        If DotAgency <> "" Then


            ' Each optional element comes from a query over a one-item array. When the Where
            ' filter rejects the value, the query is empty and nothing is inserted, so MiddleName,
            ' Telephone, the second AddressLine, ContactMethod, OtherId, LabAccount and
            ' CollectionDate appear only for non-empty values or a qualifying date. The date uses
            ' a year-month-day, T, hour:minute:second pattern, and ToString turns the finished
            ' tree into the stored text.
            _payload = <BackgroundCheck account=<%= CustomerOrgId %> password=<%= password %> userId=<%= userId %>>
                           <BackgroundSearchPackage>
                               <Organization>
                                   <OrganizationName/>
                                   <AdditionalItems qualifier="recruiterId" type="Informational">
                                       <Text><%= CustomerName %></Text>
                                   </AdditionalItems>
                               </Organization>
                               <ReferenceId>
                                   <IdValue><%= ReferenceId %></IdValue>
                               </ReferenceId>
                               <PersonalData>
                                   <PersonName>
                                       <GivenName><%= ApplicantFirstName %></GivenName>
                                       <%= From value In {ApplicantMiddleName} Where Not String.IsNullOrEmpty(value) Select <MiddleName><%= value %></MiddleName>
                                       %>
                                       <FamilyName><%= ApplicantLastName %></FamilyName>
                                   </PersonName>

                                   <%= From value In {justDigits} Where Not String.IsNullOrEmpty(value) Select
                                       <Telephone>
                                           <FormattedNumber><%= value %></FormattedNumber>
                                       </Telephone> %>
                                   <PostalAddress>
                                       <CountryCode><%= ApplicantCountry %></CountryCode>
                                       <PostalCode><%= strippedZip %></PostalCode>
                                       <Region><%= ApplicantState %></Region>
                                       <Municipality><%= ApplicantCity %></Municipality>
                                       <DeliveryAddress>
                                           <AddressLine><%= ApplicantStreet %></AddressLine>
                                           <%= From value In {ApplicantStreet2} Where Not String.IsNullOrEmpty(value) Select <AddressLine><%= value %></AddressLine>
                                           %>
                                       </DeliveryAddress>
                                   </PostalAddress>
                                   <%= From value In {ApplicantEmail} Where Not String.IsNullOrEmpty(value) Select
                                       <ContactMethod>
                                           <InternetEmailAddress><%= value %></InternetEmailAddress>
                                       </ContactMethod> %>
                                   <DemographicDetail>
                                       <GovernmentId countryCode=<%= ApplicantCountry %> issuingAuthority="SSN"><%= ApplicantSSN %></GovernmentId>
                                       <%= From value In {ApplicantId} Where Not String.IsNullOrEmpty(value) Select
                                           <OtherId type="CandidateId"><%= value %></OtherId> %>
                                   </DemographicDetail>
                               </PersonalData>
                               <Screenings>
                                   <ReferenceId idOwner=<%= IntegrationPartnerName %>>
                                       <IdValue name="LocationCode"><%= LocationReferenceId %></IdValue>
                                       <%= From value In {LabAccountNumber} Where Not String.IsNullOrEmpty(value) Select
                                           <IdValue name="LabAccount"><%= value %></IdValue> %>
                                   </ReferenceId>
                                   <Screening qualifier="x:I3Logix" type="drug">
                                       <ReferenceId idOwner="I3Logix">
                                           <IdValue name="doNotMatchResults"/>
                                       </ReferenceId>
                                       <SearchDrugs>
                                           <ReasonForTest><%= ReasonForTest %></ReasonForTest>
                                           <TestType packageCode=<%= TestTypePackageCode %>/>
                                           <%= From value In {ExpirationDate} Where value < NullDate Select
                                               <CollectionDate dateDescription="expirationDate">
                                                   <AnyDate><%= value.ToString("yyyy-MM-ddTHH:mm:ss") %></AnyDate>
                                               </CollectionDate>
                                           %>
                                           <OtherApplicantInformation>
                                               <IdValue name="dotAgency"><%= DotAgency %></IdValue>
                                               <IdValue name="observedCollectionRequired"><%= IIf(ObservedCollectionRequired, 1, 0) %></IdValue>
                                           </OtherApplicantInformation>
                                       </SearchDrugs>
                                   </Screening>
                               </Screenings>
                           </BackgroundSearchPackage>
                       </BackgroundCheck>.ToString


        Else


            ' Builds the same document as the DOT branch, except that OtherApplicantInformation
            ' carries only observedCollectionRequired. Any change to the shared structure has to
            ' be made in both literals to keep the two shapes aligned.
            _payload = <BackgroundCheck account=<%= CustomerOrgId %> password=<%= password %> userId=<%= userId %>>
                           <BackgroundSearchPackage>
                               <Organization>
                                   <OrganizationName/>
                                   <AdditionalItems qualifier="recruiterId" type="Informational">
                                       <Text><%= CustomerName %></Text>
                                   </AdditionalItems>
                               </Organization>
                               <ReferenceId>
                                   <IdValue><%= ReferenceId %></IdValue>
                               </ReferenceId>
                               <PersonalData>
                                   <PersonName>
                                       <GivenName><%= ApplicantFirstName %></GivenName>
                                       <%= From value In {ApplicantMiddleName} Where Not String.IsNullOrEmpty(value) Select <MiddleName><%= value %></MiddleName>
                                       %>
                                       <FamilyName><%= ApplicantLastName %></FamilyName>
                                   </PersonName>

                                   <%= From value In {justDigits} Where Not String.IsNullOrEmpty(value) Select
                                       <Telephone>
                                           <FormattedNumber><%= value %></FormattedNumber>
                                       </Telephone> %>
                                   <PostalAddress>
                                       <CountryCode><%= ApplicantCountry %></CountryCode>
                                       <PostalCode><%= strippedZip %></PostalCode>
                                       <Region><%= ApplicantState %></Region>
                                       <Municipality><%= ApplicantCity %></Municipality>
                                       <DeliveryAddress>
                                           <AddressLine><%= ApplicantStreet %></AddressLine>
                                           <%= From value In {ApplicantStreet2} Where Not String.IsNullOrEmpty(value) Select <AddressLine><%= value %></AddressLine>
                                           %>
                                       </DeliveryAddress>
                                   </PostalAddress>
                                   <%= From value In {ApplicantEmail} Where Not String.IsNullOrEmpty(value) Select
                                       <ContactMethod>
                                           <InternetEmailAddress><%= value %></InternetEmailAddress>
                                       </ContactMethod> %>
                                   <DemographicDetail>
                                       <GovernmentId countryCode=<%= ApplicantCountry %> issuingAuthority="SSN"><%= ApplicantSSN %></GovernmentId>
                                       <%= From value In {ApplicantId} Where Not String.IsNullOrEmpty(value) Select
                                           <OtherId type="CandidateId"><%= value %></OtherId> %>
                                   </DemographicDetail>
                               </PersonalData>
                               <Screenings>
                                   <ReferenceId idOwner=<%= IntegrationPartnerName %>>
                                       <IdValue name="LocationCode"><%= LocationReferenceId %></IdValue>
                                       <%= From value In {LabAccountNumber} Where Not String.IsNullOrEmpty(value) Select
                                           <IdValue name="LabAccount"><%= value %></IdValue> %>
                                   </ReferenceId>
                                   <Screening qualifier="x:I3Logix" type="drug">
                                       <ReferenceId idOwner="I3Logix">
                                           <IdValue name="doNotMatchResults"/>
                                       </ReferenceId>
                                       <SearchDrugs>
                                           <ReasonForTest><%= ReasonForTest %></ReasonForTest>
                                           <TestType packageCode=<%= TestTypePackageCode %>/>
                                           <%= From value In {ExpirationDate} Where value < NullDate Select
                                               <CollectionDate dateDescription="expirationDate">
                                                   <AnyDate><%= value.ToString("yyyy-MM-ddTHH:mm:ss") %></AnyDate>
                                               </CollectionDate>
                                           %>
                                           <OtherApplicantInformation>
                                               <IdValue name="observedCollectionRequired"><%= IIf(ObservedCollectionRequired, 1, 0) %></IdValue>
                                           </OtherApplicantInformation>
                                       </SearchDrugs>
                                   </Screening>
                               </Screenings>
                           </BackgroundSearchPackage>
                       </BackgroundCheck>.ToString

        End If
    End Sub


    ''' <summary>
    ''' Reading payload here builds it if it is not built yet, so the thrown EmailedError carries
    ''' the document text together with the message.
    ''' </summary>
    Private Sub _ThrowEmailedError(message As String)
        Throw New EmailedError(message, payload)
    End Sub

End Class
