''' <summary>
''' Builds a bank's payment notification XML the way the caller hands it to the library.
''' </summary>
Public Module Notifications

    ''' <summary>The texts of what a stand-in (stubs/) recorded in its folder ("sms" or "mail").</summary>
    Public Function StandInRecords(Kind As String) As String()
        Dim folder = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries until the solution file appears; if it never does,
        ' folder becomes Nothing and the next FullName throws.
        While Not IO.File.Exists(IO.Path.Combine(folder.FullName, "BankPaymentModel.sln"))
            folder = folder.Parent
        End While
        ' Each file under .data/standins/<Kind> at the solution root is one record.
        Dim records = IO.Path.Combine(folder.FullName, ".data", "standins", Kind)
        ' Returns records from all runs, not just this one, which is why callers filter on values
        ' built from NewPaymentLogId.
        Return IO.Directory.GetFiles(records).Select(Function(f) IO.File.ReadAllText(f)).ToArray()
    End Function

    ''' <summary>
    ''' Ticks \ 10000 is the current UTC time in milliseconds (10,000,000 ticks give 1000), so a new
    ''' run starts above earlier ids unless an earlier run used more ids than milliseconds have
    ''' passed since.
    ''' </summary>
    Private lastId As Long = DateTime.UtcNow.Ticks \ 10000

    ''' <summary>A numeric PaymentLogId that no earlier run has used.</summary>
    Public Function NewPaymentLogId() As String
        ' Increments the shared field, so ids stay distinct within a run as well.
        lastId += 1
        Return lastId.ToString()
    End Function

    ''' <summary>Runs a counting query against the payment database; {0}, {1}... are parameters.</summary>
    Public Function CountRows(Sql As String, ParamArray Values As Object()) As Long
        Using db As New ZALTETROBankServiceDbEntities
            ' SqlQuery turns each {n} into a parameter bound to Values(n), and Single throws
            ' unless the query returns exactly one row.
            Return db.Database.SqlQuery(Of Long)(Sql, Values).Single()
        End Using
    End Function

    ''' <summary>
    ''' Only the optional fields vary between tests; every other element is fixed, and the defaults
    ''' supply the expected values that ParsingTests checks.
    ''' </summary>
    Public Function NotificationXml(PaymentLogId As String, Amount As String,
                                    Optional IsReversal As Boolean = False,
                                    Optional OriginalPaymentLogId As String = "",
                                    Optional CustomerName As String = "Ada Obi",
                                    Optional CustReference As String = "ada@customer.example",
                                    Optional Phone As String = "08031234567",
                                    Optional BankName As String = "First Test Bank",
                                    Optional PaymentDate As String = "12/14/2026 09:30:00") As String
        ' ItemAmount is fixed at 1500.00 regardless of Amount, so parsed item and payment amounts
        ' can be told apart.
        Dim item = <PaymentItem>
                       <ItemName>Membership</ItemName><ItemCode>MEM01</ItemCode><ItemAmount>1500.00</ItemAmount>
                       <LeadBankCode>LB1</LeadBankCode><LeadBankCbnCode>011</LeadBankCbnCode><LeadBankName>Lead Bank</LeadBankName>
                       <CategoryCode>CAT1</CategoryCode><CategoryName>Dues</CategoryName>
                   </PaymentItem>
        Dim payment = <Payment>
                          <ProductGroupCode>HTTPGENERICv31</ProductGroupCode>
                          <PaymentLogId><%= PaymentLogId %></PaymentLogId>
                          <CustReference><%= CustReference %></CustReference>
                          <AlternateCustReference>ALT-1</AlternateCustReference>
                          <Amount><%= Amount %></Amount>
                          <PaymentStatus>0</PaymentStatus><PaymentMethod>Cash</PaymentMethod>
                          <PaymentReference><%= "REF-" & PaymentLogId %></PaymentReference>
                          <TerminalId>T1</TerminalId><ChannelName>Bank Branc</ChannelName><Location>Lagos</Location>
                          <IsReversal><%= IsReversal %></IsReversal>
                          <PaymentDate><%= PaymentDate %></PaymentDate>
                          <SettlementDate>12/15/2026 00:00:01</SettlementDate>
                          <InstitutionId>INST1</InstitutionId><InstitutionName>Member Portal</InstitutionName>
                          <BranchName>Marina</BranchName><BankName><%= BankName %></BankName>
                          <FeeName>Registration</FeeName>
                          <CustomerName><%= CustomerName %></CustomerName>
                          <OtherCustomerInfo>none</OtherCustomerInfo><ReceiptNo>R-77</ReceiptNo>
                          <CollectionsAccount>0123456789</CollectionsAccount><ThirdPartyCode>TP1</ThirdPartyCode>
                          <PaymentItems><%= item %></PaymentItems>
                          <BankCode>FTB</BankCode><CustomerAddress>1 Broad Street</CustomerAddress>
                          <CustomerPhoneNumber><%= Phone %></CustomerPhoneNumber>
                          <DepositorName>Ada Obi</DepositorName><DepositSlipNumber>DS-9</DepositSlipNumber>
                          <PaymentCurrency>566</PaymentCurrency>
                          <OriginalPaymentLogId><%= OriginalPaymentLogId %></OriginalPaymentLogId>
                          <OriginalPaymentReference></OriginalPaymentReference>
                          <Teller>Teller One</Teller>
                      </Payment>
        Dim root = <PaymentNotificationRequest>
                       <ServiceUrl>http://portal.example/notify</ServiceUrl>
                       <ServiceUsername>svcuser</ServiceUsername><ServicePassword>svcpass</ServicePassword>
                       <FtpUrl>ftp://portal.example</FtpUrl><FtpUsername>ftpuser</FtpUsername><FtpPassword>ftppass</FtpPassword>
                       <Payments><%= payment %></Payments>
                   </PaymentNotificationRequest>
        ' The caller gets XML text, not an element, matching what the request constructor takes.
        Return root.ToString()
    End Function

End Module
