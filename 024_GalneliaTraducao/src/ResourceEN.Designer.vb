Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Partial Friend Class ResourceEN

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Galnelia.Traducao.ResourceEN", GetType(ResourceEN).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Company&gt; already exists, as the currently logged in user changed your &lt;Company&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1() As String
            Get
                Return ResourceManager.GetString("P1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Overlapping cost center on this date..
        '''</summary>
        Friend Shared ReadOnly Property P10() As String
            Get
                Return ResourceManager.GetString("P10", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CPF number is not valid..
        '''</summary>
        Friend Shared ReadOnly Property P100() As String
            Get
                Return ResourceManager.GetString("P100", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date must be informed..
        '''</summary>
        Friend Shared ReadOnly Property P1000() As String
            Get
                Return ResourceManager.GetString("P1000", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Previous to start of contract..
        '''</summary>
        Friend Shared ReadOnly Property P10000() As String
            Get
                Return ResourceManager.GetString("P10000", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dates overlap with another record..
        '''</summary>
        Friend Shared ReadOnly Property P10001() As String
            Get
                Return ResourceManager.GetString("P10001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dates overlap with another record..
        '''</summary>
        Friend Shared ReadOnly Property P10002() As String
            Get
                Return ResourceManager.GetString("P10002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date with dismissal process already exists..
        '''</summary>
        Friend Shared ReadOnly Property P10003() As String
            Get
                Return ResourceManager.GetString("P10003", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cannot delete type of dismissal set as default in a company..
        '''</summary>
        Friend Shared ReadOnly Property P10004() As String
            Get
                Return ResourceManager.GetString("P10004", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Type of dismissal configured as default in a company while trying to save..
        '''</summary>
        Friend Shared ReadOnly Property P10005() As String
            Get
                Return ResourceManager.GetString("P10005", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} In consignment..
        '''</summary>
        Friend Shared ReadOnly Property P10006() As String
            Get
                Return ResourceManager.GetString("P10006", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Record already prsent in the selected event..
        '''</summary>
        Friend Shared ReadOnly Property P10007() As String
            Get
                Return ResourceManager.GetString("P10007", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No record can be found for the search. Review your parameters of search and try again.
        '''</summary>
        Friend Shared ReadOnly Property P10008() As String
            Get
                Return ResourceManager.GetString("P10008", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid date range..
        '''</summary>
        Friend Shared ReadOnly Property P10009() As String
            Get
                Return ResourceManager.GetString("P10009", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee with start date in higher month than that of end date..
        '''</summary>
        Friend Shared ReadOnly Property P1001() As String
            Get
                Return ResourceManager.GetString("P1001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time in the initial or final period. Verify the time and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10010() As String
            Get
                Return ResourceManager.GetString("P10010", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee not found.
        '''</summary>
        Friend Shared ReadOnly Property P10011() As String
            Get
                Return ResourceManager.GetString("P10011", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee with admission of previous to the date of start of the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10012() As String
            Get
                Return ResourceManager.GetString("P10012", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee with dismissal date previous to the start date of the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10013() As String
            Get
                Return ResourceManager.GetString("P10013", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to All changes made to the employee data must be transmitted. To carry out this action is necessary to process the changes after the most recent transmission..
        '''</summary>
        Friend Shared ReadOnly Property P10014() As String
            Get
                Return ResourceManager.GetString("P10014", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No marking or working day type on the start date..
        '''</summary>
        Friend Shared ReadOnly Property P10015() As String
            Get
                Return ResourceManager.GetString("P10015", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No shift for employee on the start date..
        '''</summary>
        Friend Shared ReadOnly Property P10016() As String
            Get
                Return ResourceManager.GetString("P10016", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There was an error creating the text of the card. Verify the stamped cards for the selected period..
        '''</summary>
        Friend Shared ReadOnly Property P10017() As String
            Get
                Return ResourceManager.GetString("P10017", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It was not possible to open or close the table in the source for generation of the text of the card. Please contact the technical support of the Galnelia..
        '''</summary>
        Friend Shared ReadOnly Property P10018() As String
            Get
                Return ResourceManager.GetString("P10018", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Before generating the text of the card, is necessary deliver the machine&apos;s code to the technical support of the Galnelia and activate de internet on the machine: Access your account &gt;&gt; Equipment &gt;&gt; Get online code (LBPRODUTO)..
        '''</summary>
        Friend Shared ReadOnly Property P10019() As String
            Get
                Return ResourceManager.GetString("P10019", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} Wrong folder name.
        '''</summary>
        Friend Shared ReadOnly Property P1002() As String
            Get
                Return ResourceManager.GetString("P1002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date with registered meal..
        '''</summary>
        Friend Shared ReadOnly Property P10020() As String
            Get
                Return ResourceManager.GetString("P10020", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to License already released in the past. If the use of this provision is accidental,  perform operation is necessary in order to reverse the authorization before performing the checking process..
        '''</summary>
        Friend Shared ReadOnly Property P10021() As String
            Get
                Return ResourceManager.GetString("P10021", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The system was unable to establish a connection with the galnelia server..
        '''</summary>
        Friend Shared ReadOnly Property P10022() As String
            Get
                Return ResourceManager.GetString("P10022", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This device does not support the agrement between hearth rate and device type selected..
        '''</summary>
        Friend Shared ReadOnly Property P10023() As String
            Get
                Return ResourceManager.GetString("P10023", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Internal Error. Please perform test implementation and parameterization via our support. 
        '''</summary>
        Friend Shared ReadOnly Property P10024() As String
            Get
                Return ResourceManager.GetString("P10024", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are no permits created in the selected period..
        '''</summary>
        Friend Shared ReadOnly Property P10025() As String
            Get
                Return ResourceManager.GetString("P10025", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only Hora Extra is Allowed..
        '''</summary>
        Friend Shared ReadOnly Property P10026() As String
            Get
                Return ResourceManager.GetString("P10026", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not possible to compensate periods with different types of event..
        '''</summary>
        Friend Shared ReadOnly Property P10027() As String
            Get
                Return ResourceManager.GetString("P10027", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Text box can not be empty.
        '''</summary>
        Friend Shared ReadOnly Property P10028() As String
            Get
                Return ResourceManager.GetString("P10028", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Retrenchment type records cannot be negative..
        '''</summary>
        Friend Shared ReadOnly Property P10029() As String
            Get
                Return ResourceManager.GetString("P10029", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Cost Center&gt; already exists, as the currently logged in user changed your &lt;Cost Center&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1003() As String
            Get
                Return ResourceManager.GetString("P1003", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The first record has priority and therefore start date of the next record shall not be less than the start date of the first record..
        '''</summary>
        Friend Shared ReadOnly Property P10030() As String
            Get
                Return ResourceManager.GetString("P10030", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The system was unable to process the employee described above, because his registration has type of clock not supported by the system..
        '''</summary>
        Friend Shared ReadOnly Property P10031() As String
            Get
                Return ResourceManager.GetString("P10031", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The parameterized time period is shorter than the tolerance time. Please, fix your time periods.
        '''</summary>
        Friend Shared ReadOnly Property P10032() As String
            Get
                Return ResourceManager.GetString("P10032", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid revision period..
        '''</summary>
        Friend Shared ReadOnly Property P10033() As String
            Get
                Return ResourceManager.GetString("P10033", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to A dictionary with the same code and name already exists..
        '''</summary>
        Friend Shared ReadOnly Property P10034() As String
            Get
                Return ResourceManager.GetString("P10034", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Overlapping events..
        '''</summary>
        Friend Shared ReadOnly Property P10035() As String
            Get
                Return ResourceManager.GetString("P10035", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This employee has a permit assigned to him as a planned or absense event on the visualized time table..
        '''</summary>
        Friend Shared ReadOnly Property P10036() As String
            Get
                Return ResourceManager.GetString("P10036", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are overlapping periods between at least one of the leaves in the exclusion period. Please check the period of leave..
        '''</summary>
        Friend Shared ReadOnly Property P10037() As String
            Get
                Return ResourceManager.GetString("P10037", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Time invalid..
        '''</summary>
        Friend Shared ReadOnly Property P10038() As String
            Get
                Return ResourceManager.GetString("P10038", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Time life shoud not be ZERO.
        '''</summary>
        Friend Shared ReadOnly Property P10039() As String
            Get
                Return ResourceManager.GetString("P10039", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Function&gt; already exists, as the currently logged in user changed your &lt;Function&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1004() As String
            Get
                Return ResourceManager.GetString("P1004", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee has changed shift in the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10040() As String
            Get
                Return ResourceManager.GetString("P10040", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to For entry in period of compensation limit of three changes.
        '''</summary>
        Friend Shared ReadOnly Property P10041() As String
            Get
                Return ResourceManager.GetString("P10041", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Compensación sin conclusión el tomar tintos.
        '''</summary>
        Friend Shared ReadOnly Property P10042() As String
            Get
                Return ResourceManager.GetString("P10042", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Times or labels were projected for a date prior to the admission date of the employee or after dismissal.  No occurrence of ponche.
        '''</summary>
        Friend Shared ReadOnly Property P10043() As String
            Get
                Return ResourceManager.GetString("P10043", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only compensation times or labels are allowed to plan time banks previously. This occurrence is not a compensation label..
        '''</summary>
        Friend Shared ReadOnly Property P10044() As String
            Get
                Return ResourceManager.GetString("P10044", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You can not change the configuration of the payment method of the time bank or cost center at this point..
        '''</summary>
        Friend Shared ReadOnly Property P10045() As String
            Get
                Return ResourceManager.GetString("P10045", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Client already registered as supplier or other client..
        '''</summary>
        Friend Shared ReadOnly Property P10046() As String
            Get
                Return ResourceManager.GetString("P10046", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The contract for this employee is not a service provider..
        '''</summary>
        Friend Shared ReadOnly Property P10047() As String
            Get
                Return ResourceManager.GetString("P10047", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The costumer has not selected as not valid for CLT rules.
        '''</summary>
        Friend Shared ReadOnly Property P10048() As String
            Get
                Return ResourceManager.GetString("P10048", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Data on a holiday..
        '''</summary>
        Friend Shared ReadOnly Property P10049() As String
            Get
                Return ResourceManager.GetString("P10049", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Shift&gt; already exists, as the currently logged in user changed your &lt;Shift&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1005() As String
            Get
                Return ResourceManager.GetString("P1005", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No records found. Check the filtering options and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10050() As String
            Get
                Return ResourceManager.GetString("P10050", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This code already exists.
        '''</summary>
        Friend Shared ReadOnly Property P10051() As String
            Get
                Return ResourceManager.GetString("P10051", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This: {0} Already exists, no company records were created..
        '''</summary>
        Friend Shared ReadOnly Property P10052() As String
            Get
                Return ResourceManager.GetString("P10052", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Registry with date still outside the transmission date, impossible edit or delete a record.
        '''</summary>
        Friend Shared ReadOnly Property P10053() As String
            Get
                Return ResourceManager.GetString("P10053", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This date is already registered..
        '''</summary>
        Friend Shared ReadOnly Property P10054() As String
            Get
                Return ResourceManager.GetString("P10054", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Code range overlaps already registered employees..
        '''</summary>
        Friend Shared ReadOnly Property P10055() As String
            Get
                Return ResourceManager.GetString("P10055", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unable to update data. You are attempting to save the data on an inactive intra field..
        '''</summary>
        Friend Shared ReadOnly Property P10056() As String
            Get
                Return ResourceManager.GetString("P10056", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One of the emloyees already contains the maximum allowed of 250 lines for the article selected. Review the information and try better..
        '''</summary>
        Friend Shared ReadOnly Property P10057() As String
            Get
                Return ResourceManager.GetString("P10057", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid employee..
        '''</summary>
        Friend Shared ReadOnly Property P10058() As String
            Get
                Return ResourceManager.GetString("P10058", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One or more employees found in the search are already set in the processing table. Must be held an avaliation..
        '''</summary>
        Friend Shared ReadOnly Property P10059() As String
            Get
                Return ResourceManager.GetString("P10059", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Absence Cause&gt; already exists, as the currently logged in user changed your &lt;Absence Cause&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1006() As String
            Get
                Return ResourceManager.GetString("P1006", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Wrong word impossible find registration.
        '''</summary>
        Friend Shared ReadOnly Property P10060() As String
            Get
                Return ResourceManager.GetString("P10060", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Record in use, impossible delete!.
        '''</summary>
        Friend Shared ReadOnly Property P10061() As String
            Get
                Return ResourceManager.GetString("P10061", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} record in use.
        '''</summary>
        Friend Shared ReadOnly Property P10062() As String
            Get
                Return ResourceManager.GetString("P10062", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} Account already exists and is not possible to create a new one..
        '''</summary>
        Friend Shared ReadOnly Property P10063() As String
            Get
                Return ResourceManager.GetString("P10063", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You have not selected any records to transmit, check the imports and try again.
        '''</summary>
        Friend Shared ReadOnly Property P10064() As String
            Get
                Return ResourceManager.GetString("P10064", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You must have some records of the selected dictionary to be sent..
        '''</summary>
        Friend Shared ReadOnly Property P10065() As String
            Get
                Return ResourceManager.GetString("P10065", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No time and punctuation to send for the employee and data found in the selected import. Change your settings and try again!.
        '''</summary>
        Friend Shared ReadOnly Property P10066() As String
            Get
                Return ResourceManager.GetString("P10066", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your existing schedules overlap the schedules sent, complete or correct send to cause the overlap..
        '''</summary>
        Friend Shared ReadOnly Property P10067() As String
            Get
                Return ResourceManager.GetString("P10067", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The process could not return the desired result..
        '''</summary>
        Friend Shared ReadOnly Property P10068() As String
            Get
                Return ResourceManager.GetString("P10068", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only one record can be transmitted each time..
        '''</summary>
        Friend Shared ReadOnly Property P10069() As String
            Get
                Return ResourceManager.GetString("P10069", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Compensated Comp. Dates&gt; already exists, as the currently logged in user changed your &lt;Compensated Comp. Dates&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1007() As String
            Get
                Return ResourceManager.GetString("P1007", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unable to add an additional line in this processing.  Workers view and want to add another worker from this table can return the same consult in the department of support..
        '''</summary>
        Friend Shared ReadOnly Property P10070() As String
            Get
                Return ResourceManager.GetString("P10070", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Filter{0}{0}1. No more records can be added to this processing. Only editing or removal of existing ones can be performed..
        '''</summary>
        Friend Shared ReadOnly Property P10071() As String
            Get
                Return ResourceManager.GetString("P10071", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This contract has no licenses available for use. (LBCONTRATO).
        '''</summary>
        Friend Shared ReadOnly Property P10072() As String
            Get
                Return ResourceManager.GetString("P10072", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The clasificação &quot;text box&quot; ever exist for the selected date.
        '''</summary>
        Friend Shared ReadOnly Property P10073() As String
            Get
                Return ResourceManager.GetString("P10073", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid end date.
        '''</summary>
        Friend Shared ReadOnly Property P10074() As String
            Get
                Return ResourceManager.GetString("P10074", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Faltan required information to make the analysis.
        '''</summary>
        Friend Shared ReadOnly Property P10075() As String
            Get
                Return ResourceManager.GetString("P10075", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This period overlaps another notice at the same time.
        '''</summary>
        Friend Shared ReadOnly Property P10076() As String
            Get
                Return ResourceManager.GetString("P10076", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The date is out of this consignment.
        '''</summary>
        Friend Shared ReadOnly Property P10077() As String
            Get
                Return ResourceManager.GetString("P10077", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not analyst in this data.
        '''</summary>
        Friend Shared ReadOnly Property P10078() As String
            Get
                Return ResourceManager.GetString("P10078", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not found any employee for analysis.
        '''</summary>
        Friend Shared ReadOnly Property P10079() As String
            Get
                Return ResourceManager.GetString("P10079", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The transmission amount not valid.
        '''</summary>
        Friend Shared ReadOnly Property P1008() As String
            Get
                Return ResourceManager.GetString("P1008", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No interval is based for the selected day.
        '''</summary>
        Friend Shared ReadOnly Property P10080() As String
            Get
                Return ResourceManager.GetString("P10080", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to A 4633 printer has no ability to print data for the selected employee&apos;s. Select other employees and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10081() As String
            Get
                Return ResourceManager.GetString("P10081", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The election time between the Times of the week was	off.
        '''</summary>
        Friend Shared ReadOnly Property P10082() As String
            Get
                Return ResourceManager.GetString("P10082", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There is overlapping horary in the week.
        '''</summary>
        Friend Shared ReadOnly Property P10083() As String
            Get
                Return ResourceManager.GetString("P10083", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Картка бажаного - необхідно обладнання для поліграфії.
        '''</summary>
        Friend Shared ReadOnly Property P10084() As String
            Get
                Return ResourceManager.GetString("P10084", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Publishing requires the owner of the contract not allow it to transmit. This selection can only be changed at Customer Services..
        '''</summary>
        Friend Shared ReadOnly Property P10085() As String
            Get
                Return ResourceManager.GetString("P10085", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are two or more employees with the same carded, note it is not possible to publish two employees with the same number of card..
        '''</summary>
        Friend Shared ReadOnly Property P10086() As String
            Get
                Return ResourceManager.GetString("P10086", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Maximum hours exceeded.
        '''</summary>
        Friend Shared ReadOnly Property P10087() As String
            Get
                Return ResourceManager.GetString("P10087", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Number of Time compensation for compensation to greater than or open.
        '''</summary>
        Friend Shared ReadOnly Property P10088() As String
            Get
                Return ResourceManager.GetString("P10088", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This selection is not a time compensation label..
        '''</summary>
        Friend Shared ReadOnly Property P10089() As String
            Get
                Return ResourceManager.GetString("P10089", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Employment Contract&gt; already exists, as the currently logged in user changed your &lt;EmploymentContract&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1009() As String
            Get
                Return ResourceManager.GetString("P1009", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Codigos not set for selected employment leaves..
        '''</summary>
        Friend Shared ReadOnly Property P10090() As String
            Get
                Return ResourceManager.GetString("P10090", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &apos;Absence along a break in the validity period&apos;.
        '''</summary>
        Friend Shared ReadOnly Property P10091() As String
            Get
                Return ResourceManager.GetString("P10091", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No data found for analysis..
        '''</summary>
        Friend Shared ReadOnly Property P10092() As String
            Get
                Return ResourceManager.GetString("P10092", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No data found for analysis..
        '''</summary>
        Friend Shared ReadOnly Property P10093() As String
            Get
                Return ResourceManager.GetString("P10093", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect license. Check the data and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10094() As String
            Get
                Return ResourceManager.GetString("P10094", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One or more printers not installed properly. Check the list of available printers and try again.
        '''</summary>
        Friend Shared ReadOnly Property P10095() As String
            Get
                Return ResourceManager.GetString("P10095", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This driver is not supported by the system. Must be used to Galnelia Print &gt; Rep User..
        '''</summary>
        Friend Shared ReadOnly Property P10096() As String
            Get
                Return ResourceManager.GetString("P10096", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} e-mail to be sent.
        '''</summary>
        Friend Shared ReadOnly Property P10097() As String
            Get
                Return ResourceManager.GetString("P10097", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The information can not be transmitted, review the data and try again.
        '''</summary>
        Friend Shared ReadOnly Property P10098() As String
            Get
                Return ResourceManager.GetString("P10098", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Data already exists. Check the import and try again.
        '''</summary>
        Friend Shared ReadOnly Property P10099() As String
            Get
                Return ResourceManager.GetString("P10099", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend Shared ReadOnly Property P101() As String
            Get
                Return ResourceManager.GetString("P101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Search&gt; already exists, as the currently logged in user changed your &lt;Work Schedules&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1010() As String
            Get
                Return ResourceManager.GetString("P1010", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not found employees to be published satisfying the publishing settings.
        '''</summary>
        Friend Shared ReadOnly Property P10100() As String
            Get
                Return ResourceManager.GetString("P10100", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The employee code must have only 5 numbers..
        '''</summary>
        Friend Shared ReadOnly Property P10101() As String
            Get
                Return ResourceManager.GetString("P10101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The field choice is available only for the payment method of the module of Ponto System..
        '''</summary>
        Friend Shared ReadOnly Property P10102() As String
            Get
                Return ResourceManager.GetString("P10102", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The end date can not be lower than the start date and can not be greater than the system&apos;s month..
        '''</summary>
        Friend Shared ReadOnly Property P10103() As String
            Get
                Return ResourceManager.GetString("P10103", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The field must be filled when selecting  revision time according to report settings..
        '''</summary>
        Friend Shared ReadOnly Property P10104() As String
            Get
                Return ResourceManager.GetString("P10104", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid value: {0}..
        '''</summary>
        Friend Shared ReadOnly Property P10105() As String
            Get
                Return ResourceManager.GetString("P10105", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid value: {0}.
        '''</summary>
        Friend Shared ReadOnly Property P10106() As String
            Get
                Return ResourceManager.GetString("P10106", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} Locked time compensations. Is required to unlock them.
        '''</summary>
        Friend Shared ReadOnly Property P10107() As String
            Get
                Return ResourceManager.GetString("P10107", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 16 external plugin is enabled which is not allowed in the selected event. You must disable all plugins not allowed and have to log back into the system..
        '''</summary>
        Friend Shared ReadOnly Property P10108() As String
            Get
                Return ResourceManager.GetString("P10108", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 16 external plugin is disabled as allowed in the selected event. You activate the plugin only for allowed events..
        '''</summary>
        Friend Shared ReadOnly Property P10109() As String
            Get
                Return ResourceManager.GetString("P10109", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Grant&gt; already exists, as the currently logged in user changed your &lt;Grant&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1011() As String
            Get
                Return ResourceManager.GetString("P1011", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Filter not selected.
        '''</summary>
        Friend Shared ReadOnly Property P10110() As String
            Get
                Return ResourceManager.GetString("P10110", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time. End time can not be greater than the final period..
        '''</summary>
        Friend Shared ReadOnly Property P10111() As String
            Get
                Return ResourceManager.GetString("P10111", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time. End time can not be greater than the final part..
        '''</summary>
        Friend Shared ReadOnly Property P10112() As String
            Get
                Return ResourceManager.GetString("P10112", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time. End time can not be negative..
        '''</summary>
        Friend Shared ReadOnly Property P10113() As String
            Get
                Return ResourceManager.GetString("P10113", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time. The tolerance time not to be higher than the scheduled time interval..
        '''</summary>
        Friend Shared ReadOnly Property P10114() As String
            Get
                Return ResourceManager.GetString("P10114", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to End time can not be less than the start time..
        '''</summary>
        Friend Shared ReadOnly Property P10115() As String
            Get
                Return ResourceManager.GetString("P10115", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to End date can not be greater than the end of the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10116() As String
            Get
                Return ResourceManager.GetString("P10116", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Early employee is beyond the interval for compensation. Therefore you will not be entitled to any rest..
        '''</summary>
        Friend Shared ReadOnly Property P10117() As String
            Get
                Return ResourceManager.GetString("P10117", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Incorrect time in the initial or final interval. Fix the time and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10118() As String
            Get
                Return ResourceManager.GetString("P10118", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Email already exists in the database.
        '''</summary>
        Friend Shared ReadOnly Property P10119() As String
            Get
                Return ResourceManager.GetString("P10119", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Warning&gt; already exists, as the currently logged in user changed your &lt;Warning&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1012() As String
            Get
                Return ResourceManager.GetString("P1012", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No results found. Check your filters and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10120() As String
            Get
                Return ResourceManager.GetString("P10120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date of revision of the reference system is exceeded..
        '''</summary>
        Friend Shared ReadOnly Property P10121() As String
            Get
                Return ResourceManager.GetString("P10121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &apos;Absence across the beginning of the period of validity&apos;.
        '''</summary>
        Friend Shared ReadOnly Property P10122() As String
            Get
                Return ResourceManager.GetString("P10122", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not found devices to publish satisfying the publishing settings.
        '''</summary>
        Friend Shared ReadOnly Property P10123() As String
            Get
                Return ResourceManager.GetString("P10123", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Valid from {0}.
        '''</summary>
        Friend Shared ReadOnly Property P10124() As String
            Get
                Return ResourceManager.GetString("P10124", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Valid until {0}.
        '''</summary>
        Friend Shared ReadOnly Property P10125() As String
            Get
                Return ResourceManager.GetString("P10125", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Scale compensation time exceeds the range of the end of the initial date of compensation..
        '''</summary>
        Friend Shared ReadOnly Property P10126() As String
            Get
                Return ResourceManager.GetString("P10126", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Registry overlaps counterpart to the assumption of current.
        '''</summary>
        Friend Shared ReadOnly Property P10127() As String
            Get
                Return ResourceManager.GetString("P10127", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The system identified in the employee&apos;s records should be controlled by time and can not be deselected.  first, you need to change the administrative records. (Search record in green)..
        '''</summary>
        Friend Shared ReadOnly Property P10128() As String
            Get
                Return ResourceManager.GetString("P10128", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unable to process the group selected shift work. Shift worked by the day can only be processed individually. Search records for the shifts chosen for scales work..
        '''</summary>
        Friend Shared ReadOnly Property P10129() As String
            Get
                Return ResourceManager.GetString("P10129", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This employee must have at least one record of compensation time..
        '''</summary>
        Friend Shared ReadOnly Property P1013() As String
            Get
                Return ResourceManager.GetString("P1013", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to{0}The ponche {1} has been removed from the record. The consultation is made in the module of Ponto..
        '''</summary>
        Friend Shared ReadOnly Property P10130() As String
            Get
                Return ResourceManager.GetString("P10130", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to{0}Subsequent time of scale {2} ponche of {1}  &amp; the day of {3}. The consultation is made in the module of Ponto..
        '''</summary>
        Friend Shared ReadOnly Property P10131() As String
            Get
                Return ResourceManager.GetString("P10131", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} ponche {1} in the day {2}. The consultation is made in the module of Ponto..
        '''</summary>
        Friend Shared ReadOnly Property P10132() As String
            Get
                Return ResourceManager.GetString("P10132", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are overlapping intervals that must be fixed before the end date of the period. Consult the selected employee records..
        '''</summary>
        Friend Shared ReadOnly Property P10133() As String
            Get
                Return ResourceManager.GetString("P10133", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are no time compensation accurate. Consult the selected employee records..
        '''</summary>
        Friend Shared ReadOnly Property P10134() As String
            Get
                Return ResourceManager.GetString("P10134", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The time of compensation registered by the system is parameterized so that the priority remains with the standard of the record..
        '''</summary>
        Friend Shared ReadOnly Property P10135() As String
            Get
                Return ResourceManager.GetString("P10135", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One of more time compensations have periods starting before the current criterion start date. Consult the selected employee records..
        '''</summary>
        Friend Shared ReadOnly Property P10136() As String
            Get
                Return ResourceManager.GetString("P10136", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The date of leave can not be less than the date of employment..
        '''</summary>
        Friend Shared ReadOnly Property P10137() As String
            Get
                Return ResourceManager.GetString("P10137", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The entry datetime has not been changed.
        '''</summary>
        Friend Shared ReadOnly Property P10138() As String
            Get
                Return ResourceManager.GetString("P10138", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only overtime or days of compensation may be entered into the record that already exists..
        '''</summary>
        Friend Shared ReadOnly Property P10139() As String
            Get
                Return ResourceManager.GetString("P10139", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;List of Equipment's Release&gt; already exists, as the currently logged in user changed your &lt;List of Equipment's Release&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1014() As String
            Get
                Return ResourceManager.GetString("P1014", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Invalid time..
        '''</summary>
        Friend Shared ReadOnly Property P10140() As String
            Get
                Return ResourceManager.GetString("P10140", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The tolerance time can not be greater than the permitted time before the scheduled time for entry..
        '''</summary>
        Friend Shared ReadOnly Property P10141() As String
            Get
                Return ResourceManager.GetString("P10141", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The exit of the employee is recorded betwwen the permited  tolerance time. Therefore you will not be entitled to any rest..
        '''</summary>
        Friend Shared ReadOnly Property P10142() As String
            Get
                Return ResourceManager.GetString("P10142", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The end time of the period of compensation is less than the start date. Therefore you will not be entitled to any rest..
        '''</summary>
        Friend Shared ReadOnly Property P10143() As String
            Get
                Return ResourceManager.GetString("P10143", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The start time of the period of compensation is higher than the end date. Therefore you will not be entitled to any rest..
        '''</summary>
        Friend Shared ReadOnly Property P10144() As String
            Get
                Return ResourceManager.GetString("P10144", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date on a holiday..
        '''</summary>
        Friend Shared ReadOnly Property P10145() As String
            Get
                Return ResourceManager.GetString("P10145", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Warning already used on this date. Change this setting or specify other interrogation of dates..
        '''</summary>
        Friend Shared ReadOnly Property P10146() As String
            Get
                Return ResourceManager.GetString("P10146", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to compensate the vacation period.  The date included the time bank were not exchanged with the compensation days..
        '''</summary>
        Friend Shared ReadOnly Property P10147() As String
            Get
                Return ResourceManager.GetString("P10147", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to compensate days not entitled.  The date included the time bank were not exchanged with the compensation days..
        '''</summary>
        Friend Shared ReadOnly Property P10148() As String
            Get
                Return ResourceManager.GetString("P10148", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The exit of the employee is not accurate. Therefore you will not be entitled to any rest..
        '''</summary>
        Friend Shared ReadOnly Property P10149() As String
            Get
                Return ResourceManager.GetString("P10149", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Absence Justfications&gt; already exists, as the currently logged in user changed your &lt;Absence Justfications&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1015() As String
            Get
                Return ResourceManager.GetString("P1015", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company does not allow for canceled.
        '''</summary>
        Friend Shared ReadOnly Property P10150() As String
            Get
                Return ResourceManager.GetString("P10150", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company does not allow for transmission.
        '''</summary>
        Friend Shared ReadOnly Property P10151() As String
            Get
                Return ResourceManager.GetString("P10151", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a Model.
        '''</summary>
        Friend Shared ReadOnly Property P10152() As String
            Get
                Return ResourceManager.GetString("P10152", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be had informed an image of k8 for the selected mode.
        '''</summary>
        Friend Shared ReadOnly Property P10153() As String
            Get
                Return ResourceManager.GetString("P10153", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be a tick option.
        '''</summary>
        Friend Shared ReadOnly Property P10154() As String
            Get
                Return ResourceManager.GetString("P10154", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen types of point counters.
        '''</summary>
        Friend Shared ReadOnly Property P10155() As String
            Get
                Return ResourceManager.GetString("P10155", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be a registry Parameter setting of the company.
        '''</summary>
        Friend Shared ReadOnly Property P10156() As String
            Get
                Return ResourceManager.GetString("P10156", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to set hiring employees allows the system in the online mode.
        '''</summary>
        Friend Shared ReadOnly Property P10157() As String
            Get
                Return ResourceManager.GetString("P10157", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the Total Census Employees.
        '''</summary>
        Friend Shared ReadOnly Property P10158() As String
            Get
                Return ResourceManager.GetString("P10158", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the range of Employees.
        '''</summary>
        Friend Shared ReadOnly Property P10159() As String
            Get
                Return ResourceManager.GetString("P10159", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The parameter setting is not configured.
        '''</summary>
        Friend Shared ReadOnly Property P1016() As String
            Get
                Return ResourceManager.GetString("P1016", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the type of equipment.
        '''</summary>
        Friend Shared ReadOnly Property P10160() As String
            Get
                Return ResourceManager.GetString("P10160", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the Role to be configured as the Device Type Portatri..
        '''</summary>
        Friend Shared ReadOnly Property P10161() As String
            Get
                Return ResourceManager.GetString("P10161", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the Role for the Device Criser.
        '''</summary>
        Friend Shared ReadOnly Property P10162() As String
            Get
                Return ResourceManager.GetString("P10162", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Administrators of the board should be informed as not affected.
        '''</summary>
        Friend Shared ReadOnly Property P10163() As String
            Get
                Return ResourceManager.GetString("P10163", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the Administrators in the board.
        '''</summary>
        Friend Shared ReadOnly Property P10164() As String
            Get
                Return ResourceManager.GetString("P10164", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the Administrators in the board.
        '''</summary>
        Friend Shared ReadOnly Property P10165() As String
            Get
                Return ResourceManager.GetString("P10165", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the IP of the Device for selected mode.
        '''</summary>
        Friend Shared ReadOnly Property P10166() As String
            Get
                Return ResourceManager.GetString("P10166", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unfilled field Comunicação IP.
        '''</summary>
        Friend Shared ReadOnly Property P10167() As String
            Get
                Return ResourceManager.GetString("P10167", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the launcher DigitalPersona to the selected mode.
        '''</summary>
        Friend Shared ReadOnly Property P10168() As String
            Get
                Return ResourceManager.GetString("P10168", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen types of fingerprint.
        '''</summary>
        Friend Shared ReadOnly Property P10169() As String
            Get
                Return ResourceManager.GetString("P10169", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a Type of Equipment.
        '''</summary>
        Friend Shared ReadOnly Property P1017() As String
            Get
                Return ResourceManager.GetString("P1017", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the model of the terminal.
        '''</summary>
        Friend Shared ReadOnly Property P10170() As String
            Get
                Return ResourceManager.GetString("P10170", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a type of fingerprint set.
        '''</summary>
        Friend Shared ReadOnly Property P10171() As String
            Get
                Return ResourceManager.GetString("P10171", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen according to the Pocket Printer access the serial keyboard or printer.
        '''</summary>
        Friend Shared ReadOnly Property P10172() As String
            Get
                Return ResourceManager.GetString("P10172", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a user name to the text box of the card.
        '''</summary>
        Friend Shared ReadOnly Property P10173() As String
            Get
                Return ResourceManager.GetString("P10173", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a classification to the record.
        '''</summary>
        Friend Shared ReadOnly Property P10174() As String
            Get
                Return ResourceManager.GetString("P10174", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a reason record.
        '''</summary>
        Friend Shared ReadOnly Property P10175() As String
            Get
                Return ResourceManager.GetString("P10175", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen a reason warning.
        '''</summary>
        Friend Shared ReadOnly Property P10176() As String
            Get
                Return ResourceManager.GetString("P10176", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the type of correction.
        '''</summary>
        Friend Shared ReadOnly Property P10177() As String
            Get
                Return ResourceManager.GetString("P10177", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the type of card.
        '''</summary>
        Friend Shared ReadOnly Property P10178() As String
            Get
                Return ResourceManager.GetString("P10178", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Must be chosen the type of card.
        '''</summary>
        Friend Shared ReadOnly Property P10179() As String
            Get
                Return ResourceManager.GetString("P10179", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Card Texts&gt; already exists, as the currently logged in user changed your &lt;Card Texts&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1018() As String
            Get
                Return ResourceManager.GetString("P1018", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to They were loaded roughly {0} lines of folder....
        '''</summary>
        Friend Shared ReadOnly Property P10180() As String
            Get
                Return ResourceManager.GetString("P10180", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No employee condizente for criteria selected.
        '''</summary>
        Friend Shared ReadOnly Property P10181() As String
            Get
                Return ResourceManager.GetString("P10181", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No imported lines.
        '''</summary>
        Friend Shared ReadOnly Property P10182() As String
            Get
                Return ResourceManager.GetString("P10182", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No Employee corresponding to the criterion d ebusqueuda selected.
        '''</summary>
        Friend Shared ReadOnly Property P10183() As String
            Get
                Return ResourceManager.GetString("P10183", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No publishable record fit in the criteria selected.
        '''</summary>
        Friend Shared ReadOnly Property P10184() As String
            Get
                Return ResourceManager.GetString("P10184", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No allowed access.
        '''</summary>
        Friend Shared ReadOnly Property P10185() As String
            Get
                Return ResourceManager.GetString("P10185", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossible lock compensations in this mode.
        '''</summary>
        Friend Shared ReadOnly Property P10186() As String
            Get
                Return ResourceManager.GetString("P10186", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The Period of Leave is closed to the informed end date. Open a new leave to the employee.
        '''</summary>
        Friend Shared ReadOnly Property P10187() As String
            Get
                Return ResourceManager.GetString("P10187", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The record was successfully deleted from the Relógio.
        '''</summary>
        Friend Shared ReadOnly Property P10188() As String
            Get
                Return ResourceManager.GetString("P10188", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is necessary that the batteries are charged to perform the procedure..
        '''</summary>
        Friend Shared ReadOnly Property P10189() As String
            Get
                Return ResourceManager.GetString("P10189", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Minute Compensations&gt; already exists, as the currently logged in user changed your &lt;Minute Compensations&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1019() As String
            Get
                Return ResourceManager.GetString("P1019", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to All employees comforma criteria not already published. Published are maintained with their IDs ..
        '''</summary>
        Friend Shared ReadOnly Property P10190() As String
            Get
                Return ResourceManager.GetString("P10190", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only Employment Bond Sisrel can be scouted.
        '''</summary>
        Friend Shared ReadOnly Property P10191() As String
            Get
                Return ResourceManager.GetString("P10191", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Done Found leaves other scheduled within the defined period of large.
        '''</summary>
        Friend Shared ReadOnly Property P10192() As String
            Get
                Return ResourceManager.GetString("P10192", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This field is disclosed if and only when carried out tattooing monthly..
        '''</summary>
        Friend Shared ReadOnly Property P10193() As String
            Get
                Return ResourceManager.GetString("P10193", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The selection choice is made for existing shifts..
        '''</summary>
        Friend Shared ReadOnly Property P10194() As String
            Get
                Return ResourceManager.GetString("P10194", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Can not choose leeway for the selection of holidays on.
        '''</summary>
        Friend Shared ReadOnly Property P10195() As String
            Get
                Return ResourceManager.GetString("P10195", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to (Optional) Quantity H.E. hour 100%. Compensation of daily 100%.
        '''</summary>
        Friend Shared ReadOnly Property P10196() As String
            Get
                Return ResourceManager.GetString("P10196", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unfilled field Banco São.
        '''</summary>
        Friend Shared ReadOnly Property P10197() As String
            Get
                Return ResourceManager.GetString("P10197", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Unfilled field Banco Sql.
        '''</summary>
        Friend Shared ReadOnly Property P10198() As String
            Get
                Return ResourceManager.GetString("P10198", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  To apply changes is necessary to restart the System.
        '''</summary>
        Friend Shared ReadOnly Property P10199() As String
            Get
                Return ResourceManager.GetString("P10199", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Yes.
        '''</summary>
        Friend Shared ReadOnly Property P102() As String
            Get
                Return ResourceManager.GetString("P102", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Exit Interview&gt; already exists, as the currently logged in user changed your &lt;Exit Interview&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1020() As String
            Get
                Return ResourceManager.GetString("P1020", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Successful connection !.
        '''</summary>
        Friend Shared ReadOnly Property P10200() As String
            Get
                Return ResourceManager.GetString("P10200", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Can not publish records above the number of allowed Firebird.
        '''</summary>
        Friend Shared ReadOnly Property P10201() As String
            Get
                Return ResourceManager.GetString("P10201", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Due to the presence of more than one root directory for this criterion. Select the appropriate criteria or remove invalid records and proceed.
        '''</summary>
        Friend Shared ReadOnly Property P10202() As String
            Get
                Return ResourceManager.GetString("P10202", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No printable record was found for the data that were selected..
        '''</summary>
        Friend Shared ReadOnly Property P10203() As String
            Get
                Return ResourceManager.GetString("P10203", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employee not defined as a diarist..
        '''</summary>
        Friend Shared ReadOnly Property P10204() As String
            Get
                Return ResourceManager.GetString("P10204", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This function does not apply to the time bank used in the seventh day..
        '''</summary>
        Friend Shared ReadOnly Property P10205() As String
            Get
                Return ResourceManager.GetString("P10205", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This employee would be license (censor) of  release equipment also self block.
        '''</summary>
        Friend Shared ReadOnly Property P10206() As String
            Get
                Return ResourceManager.GetString("P10206", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The field employer code must be filled..
        '''</summary>
        Friend Shared ReadOnly Property P10207() As String
            Get
                Return ResourceManager.GetString("P10207", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The information can not be transmitted, review the data and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10208() As String
            Get
                Return ResourceManager.GetString("P10208", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The text box can not be empty..
        '''</summary>
        Friend Shared ReadOnly Property P10209() As String
            Get
                Return ResourceManager.GetString("P10209", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Justified Reason&gt; already exists, as the currently logged in user changed your &lt;Justified Reason&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1021() As String
            Get
                Return ResourceManager.GetString("P1021", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The field password must be filled.
        '''</summary>
        Friend Shared ReadOnly Property P10210() As String
            Get
                Return ResourceManager.GetString("P10210", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The employee code must be filled with five digits..
        '''</summary>
        Friend Shared ReadOnly Property P10211() As String
            Get
                Return ResourceManager.GetString("P10211", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The text box with instructions to change the driver name..
        '''</summary>
        Friend Shared ReadOnly Property P10212() As String
            Get
                Return ResourceManager.GetString("P10212", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to There are more than one user with the same name in their validity. Change their validity..
        '''</summary>
        Friend Shared ReadOnly Property P10213() As String
            Get
                Return ResourceManager.GetString("P10213", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not found employee with the same CPF and code of departmental integration..
        '''</summary>
        Friend Shared ReadOnly Property P10214() As String
            Get
                Return ResourceManager.GetString("P10214", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Payment start date must be greater than or equal to the initial validity Team..
        '''</summary>
        Friend Shared ReadOnly Property P10215() As String
            Get
                Return ResourceManager.GetString("P10215", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Payment start date must be less than the end of the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10216() As String
            Get
                Return ResourceManager.GetString("P10216", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The effective date of leave must be different from the start date..
        '''</summary>
        Friend Shared ReadOnly Property P10217() As String
            Get
                Return ResourceManager.GetString("P10217", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your search corresponds to the use of the year 2012 that is blocked by an image. If you want to access it, find the supply of cables..
        '''</summary>
        Friend Shared ReadOnly Property P10218() As String
            Get
                Return ResourceManager.GetString("P10218", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The sum of hours reached a value greater than supported, change the period in order to not exceeding the hours..
        '''</summary>
        Friend Shared ReadOnly Property P10219() As String
            Get
                Return ResourceManager.GetString("P10219", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;HoA Criteria&gt; already exists, as the currently logged in user changed your &lt;HoA Criteria&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1022() As String
            Get
                Return ResourceManager.GetString("P1022", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No time cards available for view.
        '''</summary>
        Friend Shared ReadOnly Property P10220() As String
            Get
                Return ResourceManager.GetString("P10220", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to END cut off should not be less than the initial dates..
        '''</summary>
        Friend Shared ReadOnly Property P10221() As String
            Get
                Return ResourceManager.GetString("P10221", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to INITIAL and END cut off can not be greater than the extremes of the validity period..
        '''</summary>
        Friend Shared ReadOnly Property P10222() As String
            Get
                Return ResourceManager.GetString("P10222", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The initial time can not be greater than the end of the interval of compensation..
        '''</summary>
        Friend Shared ReadOnly Property P10223() As String
            Get
                Return ResourceManager.GetString("P10223", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The initial period is a higher value than the final period defined in the conditions for use of the planned event to be entered in administrative records for the selected dates..
        '''</summary>
        Friend Shared ReadOnly Property P10224() As String
            Get
                Return ResourceManager.GetString("P10224", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Checkbox CPF should be selected..
        '''</summary>
        Friend Shared ReadOnly Property P10225() As String
            Get
                Return ResourceManager.GetString("P10225", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You must select at least one day of the week..
        '''</summary>
        Friend Shared ReadOnly Property P10226() As String
            Get
                Return ResourceManager.GetString("P10226", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The hour spent can not be zero..
        '''</summary>
        Friend Shared ReadOnly Property P10227() As String
            Get
                Return ResourceManager.GetString("P10227", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to End of the period can not be greater than the limit of validity date..
        '''</summary>
        Friend Shared ReadOnly Property P10228() As String
            Get
                Return ResourceManager.GetString("P10228", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to To exclude this record is required passion to support. Call us..
        '''</summary>
        Friend Shared ReadOnly Property P10229() As String
            Get
                Return ResourceManager.GetString("P10229", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Weekly workload&gt; already exists, as the currently logged in user changed your &lt;Weekly workload&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1023() As String
            Get
                Return ResourceManager.GetString("P1023", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The initial time does not equal the start of daily life analyzed..
        '''</summary>
        Friend Shared ReadOnly Property P10230() As String
            Get
                Return ResourceManager.GetString("P10230", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The end time is less than start of supplementary life span..
        '''</summary>
        Friend Shared ReadOnly Property P10231() As String
            Get
                Return ResourceManager.GetString("P10231", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The maximum hours life that is provided for the element plural is not sufficient to remediate the service done so that not to worry anymore. Increase the maximum hours that the resource life supports with plural employee or change the time..
        '''</summary>
        Friend Shared ReadOnly Property P10232() As String
            Get
                Return ResourceManager.GetString("P10232", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The maximum time compensation can not be negative..
        '''</summary>
        Friend Shared ReadOnly Property P10233() As String
            Get
                Return ResourceManager.GetString("P10233", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The tolerance time can not be negative or exceed the greater daily journey established (maximum time).
        '''</summary>
        Friend Shared ReadOnly Property P10234() As String
            Get
                Return ResourceManager.GetString("P10234", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The earliest admission should not be less than the initial risk of using bank time in the selected contracts..
        '''</summary>
        Friend Shared ReadOnly Property P10235() As String
            Get
                Return ResourceManager.GetString("P10235", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The latest possible departure should not be less than the start of the risk of using time bank in the selected contracts..
        '''</summary>
        Friend Shared ReadOnly Property P10236() As String
            Get
                Return ResourceManager.GetString("P10236", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The time ends scale should not exceed 4 numbers..
        '''</summary>
        Friend Shared ReadOnly Property P10237() As String
            Get
                Return ResourceManager.GetString("P10237", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Grace Time should not be greater than the time end of the scale chosen..
        '''</summary>
        Friend Shared ReadOnly Property P10238() As String
            Get
                Return ResourceManager.GetString("P10238", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The Initial and final intervals of compensation can not be filled alone..
        '''</summary>
        Friend Shared ReadOnly Property P10239() As String
            Get
                Return ResourceManager.GetString("P10239", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to {0} &lt;Time Compensation Codes&gt; already exists, as the currently logged in user changed your &lt;Time Compensation Codes&gt; settings, no record was created..
        '''</summary>
        Friend Shared ReadOnly Property P1024() As String
            Get
                Return ResourceManager.GetString("P1024", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The checkbox Integration with Ponto must be checked..
        '''</summary>
        Friend Shared ReadOnly Property P10240() As String
            Get
                Return ResourceManager.GetString("P10240", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The selection can be saved without the initial part and final interval of compensation..
        '''</summary>
        Friend Shared ReadOnly Property P10241() As String
            Get
                Return ResourceManager.GetString("P10241", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to rename the calendar for the current year. Create a new schedule for the years following this. Select the Employee - Schedule (choice is available with a warning in the period list).
        '''</summary>
        Friend Shared ReadOnly Property P10242() As String
            Get
                Return ResourceManager.GetString("P10242", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to rename calendar with the current year as 29/01 or 29/02. Create a new schedule for the years following this. Select the Employee - Schedule  (choice is available with a warning in the period list) and enter the date of publication in the field 29/02.
        '''</summary>
        Friend Shared ReadOnly Property P10243() As String
            Get
                Return ResourceManager.GetString("P10243", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One or more employees did not print because they do not have authorized schedule.
        '''</summary>
        Friend Shared ReadOnly Property P10244() As String
            Get
                Return ResourceManager.GetString("P10244", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is a dishonest day, it is not possible to define the interval based..
        '''</summary>
        Friend Shared ReadOnly Property P10245() As String
            Get
                Return ResourceManager.GetString("P10245", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The machine is generating the text of the card for another user..
        '''</summary>
        Friend Shared ReadOnly Property P10246() As String
            Get
                Return ResourceManager.GetString("P10246", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The memory of the machine is full. Discard the texts of the card in the Data Collection module and try again..
        '''</summary>
        Friend Shared ReadOnly Property P10247() As String
            Get
                Return ResourceManager.GetString("P10247", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
