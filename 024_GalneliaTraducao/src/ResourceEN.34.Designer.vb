Namespace My.Resources

    Partial Friend Class ResourceEN

        '''<summary>
        '''  Looks up a localized string similar to Removing fines and date fines will be taken into account only by you..
        '''</summary>
        Friend Shared ReadOnly Property P6446() As String
            Get
                Return ResourceManager.GetString("P6446", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This date fine file type was deleted by another user..
        '''</summary>
        Friend Shared ReadOnly Property P6447() As String
            Get
                Return ResourceManager.GetString("P6447", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This date fine file was deleted by another user..
        '''</summary>
        Friend Shared ReadOnly Property P6448() As String
            Get
                Return ResourceManager.GetString("P6448", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This employee is already configured to add absence fines, but keep in mind that Godzilla&apos;s date fines ignore other types. If you want to force them to be considered anyway, go to the &quot;Date Fines ignore other types of fines&quot; option.
        '''</summary>
        Friend Shared ReadOnly Property P6449() As String
            Get
                Return ResourceManager.GetString("P6449", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Confirm.
        '''</summary>
        Friend Shared ReadOnly Property P645() As String
            Get
                Return ResourceManager.GetString("P645", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to This employee is already configured to not to add absence fines, but keep in mind that Godzilla&apos;s date fines ignore other types. If you want to force them to be considered anyway, go to the &quot;Date Fines ignore other types of fines&quot; option.
        '''</summary>
        Friend Shared ReadOnly Property P6450() As String
            Get
                Return ResourceManager.GetString("P6450", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to If editing a date fine, this date fine will no longer be associated automatically with absences..
        '''</summary>
        Friend Shared ReadOnly Property P6451() As String
            Get
                Return ResourceManager.GetString("P6451", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Note that Removing fines and Adding fines.
        '''</summary>
        Friend Shared ReadOnly Property P6452() As String
            Get
                Return ResourceManager.GetString("P6452", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to pending approval by another user.
        '''</summary>
        Friend Shared ReadOnly Property P6453() As String
            Get
                Return ResourceManager.GetString("P6453", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to approved.
        '''</summary>
        Friend Shared ReadOnly Property P6454() As String
            Get
                Return ResourceManager.GetString("P6454", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to pending approval.
        '''</summary>
        Friend Shared ReadOnly Property P6455() As String
            Get
                Return ResourceManager.GetString("P6455", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to is disapproved by another user.
        '''</summary>
        Friend Shared ReadOnly Property P6456() As String
            Get
                Return ResourceManager.GetString("P6456", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to rejected.
        '''</summary>
        Friend Shared ReadOnly Property P6457() As String
            Get
                Return ResourceManager.GetString("P6457", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Note that the approvals and rejections of users other than you will not be taken into account, including those of the Galnelia Toolbox desktop and Galnelia App. The approval or rejection you are analyzing now is already done..
        '''</summary>
        Friend Shared ReadOnly Property P6458() As String
            Get
                Return ResourceManager.GetString("P6458", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Leave configuration " {0}" canceled in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6459() As String
            Get
                Return ResourceManager.GetString("P6459", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Movement.
        '''</summary>
        Friend Shared ReadOnly Property P646() As String
            Get
                Return ResourceManager.GetString("P646", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Canceled movement at a Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6460() As String
            Get
                Return ResourceManager.GetString("P6460", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to consult.
        '''</summary>
        Friend Shared ReadOnly Property P6461() As String
            Get
                Return ResourceManager.GetString("P6461", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult.
        '''</summary>
        Friend Shared ReadOnly Property P6462() As String
            Get
                Return ResourceManager.GetString("P6462", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to fill out.
        '''</summary>
        Friend Shared ReadOnly Property P6463() As String
            Get
                Return ResourceManager.GetString("P6463", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to fill out.
        '''</summary>
        Friend Shared ReadOnly Property P6464() As String
            Get
                Return ResourceManager.GetString("P6464", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to adjust.
        '''</summary>
        Friend Shared ReadOnly Property P6465() As String
            Get
                Return ResourceManager.GetString("P6465", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to adjust.
        '''</summary>
        Friend Shared ReadOnly Property P6466() As String
            Get
                Return ResourceManager.GetString("P6466", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to approve.
        '''</summary>
        Friend Shared ReadOnly Property P6467() As String
            Get
                Return ResourceManager.GetString("P6467", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve.
        '''</summary>
        Friend Shared ReadOnly Property P6468() As String
            Get
                Return ResourceManager.GetString("P6468", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Edit movement schedule at a Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6469() As String
            Get
                Return ResourceManager.GetString("P6469", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &quot;Isis-Baduk — 19:21&quot; — The Isis-Baduk movement/scheduling, created by -19:21-  at this date and time, was accepted by -19:21- ....
        '''</summary>
        Friend Shared ReadOnly Property P647() As String
            Get
                Return ResourceManager.GetString("P647", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The movement/schedule that is being consulted does not allow you to fill out a fine.
        '''</summary>
        Friend Shared ReadOnly Property P6470() As String
            Get
                Return ResourceManager.GetString("P6470", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The authorization of movement/schedule that was consulted does not allow you to adjust the items.
        '''</summary>
        Friend Shared ReadOnly Property P6471() As String
            Get
                Return ResourceManager.GetString("P6471", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The movement/schedule that is being consulted is disapproved, so you can no longer adjust the items..
        '''</summary>
        Friend Shared ReadOnly Property P6472() As String
            Get
                Return ResourceManager.GetString("P6472", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your authorization does not allow you to fill out new schedulings, movements and medical certificates..
        '''</summary>
        Friend Shared ReadOnly Property P6473() As String
            Get
                Return ResourceManager.GetString("P6473", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your authorization does not allow you to adjust schedulings, movements and medicals certificates. You can only approve them..
        '''</summary>
        Friend Shared ReadOnly Property P6474() As String
            Get
                Return ResourceManager.GetString("P6474", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your authorization does not allow you to fill out, adjust or approve schedulings, movements and medical certificates. You can only consult them..
        '''</summary>
        Friend Shared ReadOnly Property P6475() As String
            Get
                Return ResourceManager.GetString("P6475", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Please note that this type of movement/schedule must be validated by employer and will not be taken into account on the time sheet until it is approved.
        '''</summary>
        Friend Shared ReadOnly Property P6476() As String
            Get
                Return ResourceManager.GetString("P6476", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to View your movjust status.
        '''</summary>
        Friend Shared ReadOnly Property P6477() As String
            Get
                Return ResourceManager.GetString("P6477", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to View status of change approval of this documents in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6478() As String
            Get
                Return ResourceManager.GetString("P6478", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to migration of the movements.
        '''</summary>
        Friend Shared ReadOnly Property P6479() As String
            Get
                Return ResourceManager.GetString("P6479", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Never been.
        '''</summary>
        Friend Shared ReadOnly Property P648() As String
            Get
                Return ResourceManager.GetString("P648", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to modify the approval setting.
        '''</summary>
        Friend Shared ReadOnly Property P6480() As String
            Get
                Return ResourceManager.GetString("P6480", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to modify the approval setting.
        '''</summary>
        Friend Shared ReadOnly Property P6481() As String
            Get
                Return ResourceManager.GetString("P6481", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Leave nullified in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6482() As String
            Get
                Return ResourceManager.GetString("P6482", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Schedule/Leave/Medical Certificate Migration.
        '''</summary>
        Friend Shared ReadOnly Property P6483() As String
            Get
                Return ResourceManager.GetString("P6483", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to no amounts to be settled.
        '''</summary>
        Friend Shared ReadOnly Property P6484() As String
            Get
                Return ResourceManager.GetString("P6484", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to is accrued once in acquisition period.
        '''</summary>
        Friend Shared ReadOnly Property P6485() As String
            Get
                Return ResourceManager.GetString("P6485", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to is paid proportionally at the end of each month of acquisition period.
        '''</summary>
        Friend Shared ReadOnly Property P6486() As String
            Get
                Return ResourceManager.GetString("P6486", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to is paid in the next month of the acquisition period.
        '''</summary>
        Friend Shared ReadOnly Property P6487() As String
            Get
                Return ResourceManager.GetString("P6487", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to was settled in the pay slip of the first month of acquisitive period..
        '''</summary>
        Friend Shared ReadOnly Property P6488() As String
            Get
                Return ResourceManager.GetString("P6488", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Thirteenth Salary Accrual Settings.
        '''</summary>
        Friend Shared ReadOnly Property P6489() As String
            Get
                Return ResourceManager.GetString("P6489", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to updated.
        '''</summary>
        Friend Shared ReadOnly Property P649() As String
            Get
                Return ResourceManager.GetString("P649", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to no accrual.
        '''</summary>
        Friend Shared ReadOnly Property P6490() As String
            Get
                Return ResourceManager.GetString("P6490", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to is accrued on the month.
        '''</summary>
        Friend Shared ReadOnly Property P6491() As String
            Get
                Return ResourceManager.GetString("P6491", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to One-Third of Leave Settings.
        '''</summary>
        Friend Shared ReadOnly Property P6492() As String
            Get
                Return ResourceManager.GetString("P6492", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to I create fines for absences.
        '''</summary>
        Friend Shared ReadOnly Property P6493() As String
            Get
                Return ResourceManager.GetString("P6493", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to I don&apos;t create fines for absences.
        '''</summary>
        Friend Shared ReadOnly Property P6494() As String
            Get
                Return ResourceManager.GetString("P6494", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ; configured to generate date fines for absences.
        '''</summary>
        Friend Shared ReadOnly Property P6495() As String
            Get
                Return ResourceManager.GetString("P6495", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to contest..
        '''</summary>
        Friend Shared ReadOnly Property P6496() As String
            Get
                Return ResourceManager.GetString("P6496", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest..
        '''</summary>
        Friend Shared ReadOnly Property P6497() As String
            Get
                Return ResourceManager.GetString("P6497", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to deal with absenses..
        '''</summary>
        Friend Shared ReadOnly Property P6498() As String
            Get
                Return ResourceManager.GetString("P6498", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to deal with absenses..
        '''</summary>
        Friend Shared ReadOnly Property P6499() As String
            Get
                Return ResourceManager.GetString("P6499", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Galnelia Biometrics Enrollment.
        '''</summary>
        Friend Shared ReadOnly Property P65() As String
            Get
                Return ResourceManager.GetString("P65", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to I&apos;m sure.
        '''</summary>
        Friend Shared ReadOnly Property P650() As String
            Get
                Return ResourceManager.GetString("P650", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to configured to only add date fines.
        '''</summary>
        Friend Shared ReadOnly Property P6500() As String
            Get
                Return ResourceManager.GetString("P6500", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Effective date fine.
        '''</summary>
        Friend Shared ReadOnly Property P6501() As String
            Get
                Return ResourceManager.GetString("P6501", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to configured to add date fines and absence fines.
        '''</summary>
        Friend Shared ReadOnly Property P6502() As String
            Get
                Return ResourceManager.GetString("P6502", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to configured to add only absence fines.
        '''</summary>
        Friend Shared ReadOnly Property P6503() As String
            Get
                Return ResourceManager.GetString("P6503", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to consulting leave history..
        '''</summary>
        Friend Shared ReadOnly Property P6504() As String
            Get
                Return ResourceManager.GetString("P6504", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consulting leave history..
        '''</summary>
        Friend Shared ReadOnly Property P6505() As String
            Get
                Return ResourceManager.GetString("P6505", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to consult &quot;{0}&quot; movements.
        '''</summary>
        Friend Shared ReadOnly Property P6506() As String
            Get
                Return ResourceManager.GetString("P6506", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult &quot;{0}&quot; movements.
        '''</summary>
        Friend Shared ReadOnly Property P6507() As String
            Get
                Return ResourceManager.GetString("P6507", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to &quot;{0}&quot; previews do not consider other leaves that have no vacations or thirteenth salary accrual.
        '''</summary>
        Friend Shared ReadOnly Property P6508() As String
            Get
                Return ResourceManager.GetString("P6508", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6509() As String
            Get
                Return ResourceManager.GetString("P6509", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to apply leave without billing for its retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P651() As String
            Get
                Return ResourceManager.GetString("P651", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to consult ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6510() As String
            Get
                Return ResourceManager.GetString("P6510", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to fill out ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6511() As String
            Get
                Return ResourceManager.GetString("P6511", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to fill out ceded or inherited vacations from other company employees, when they are given in the company where the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6512() As String
            Get
                Return ResourceManager.GetString("P6512", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to adjust ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6513() As String
            Get
                Return ResourceManager.GetString("P6513", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to adjust ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6514() As String
            Get
                Return ResourceManager.GetString("P6514", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to approve ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6515() As String
            Get
                Return ResourceManager.GetString("P6515", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve ceded or inherited vacations from other company employees, when they are being given in cession to the company in which the user is connected..
        '''</summary>
        Friend Shared ReadOnly Property P6516() As String
            Get
                Return ResourceManager.GetString("P6516", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult this type of ceded or inherited expense for its retroactive period.
        '''</summary>
        Friend Shared ReadOnly Property P6517() As String
            Get
                Return ResourceManager.GetString("P6517", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to consult this type of ceded or inherited expense for its retroactive period.
        '''</summary>
        Friend Shared ReadOnly Property P6518() As String
            Get
                Return ResourceManager.GetString("P6518", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to start a new request, substitute leave request or leave reimbursement request.
        '''</summary>
        Friend Shared ReadOnly Property P6519() As String
            Get
                Return ResourceManager.GetString("P6519", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to start a new request, substitute leave request or leave reimbursement request.
        '''</summary>
        Friend Shared ReadOnly Property P652() As String
            Get
                Return ResourceManager.GetString("P652", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to unapprove leave in the careers pack..
        '''</summary>
        Friend Shared ReadOnly Property P6520() As String
            Get
                Return ResourceManager.GetString("P6520", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible unapprove leave in the careers pack.
        '''</summary>
        Friend Shared ReadOnly Property P6521() As String
            Get
                Return ResourceManager.GetString("P6521", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to view the employee\&apos;s requests and substitute leave.
        '''</summary>
        Friend Shared ReadOnly Property P6522() As String
            Get
                Return ResourceManager.GetString("P6522", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view the employee\&apos;s requests and substitute leave.
        '''</summary>
        Friend Shared ReadOnly Property P6523() As String
            Get
                Return ResourceManager.GetString("P6523", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Are you interval requests. It is possible to update this parameter later through the Personnel Manager..
        '''</summary>
        Friend Shared ReadOnly Property P6524() As String
            Get
                Return ResourceManager.GetString("P6524", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Is able to modify the setting that requires or not the approval for the time balance reimbursement request..
        '''</summary>
        Friend Shared ReadOnly Property P6525() As String
            Get
                Return ResourceManager.GetString("P6525", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view the employee\&apos;s time balance reimbursement requests..
        '''</summary>
        Friend Shared ReadOnly Property P6526() As String
            Get
                Return ResourceManager.GetString("P6526", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view the employee\&apos;s time balance reimbursement requests..
        '''</summary>
        Friend Shared ReadOnly Property P6527() As String
            Get
                Return ResourceManager.GetString("P6527", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible transfer leave balance..
        '''</summary>
        Friend Shared ReadOnly Property P6528() As String
            Get
                Return ResourceManager.GetString("P6528", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to transfer leave balance..
        '''</summary>
        Friend Shared ReadOnly Property P6529() As String
            Get
                Return ResourceManager.GetString("P6529", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The method you selected does not work for employee registration. Please enter the employee&apos;s PIS numbers on the &quot;Rep Numbers&quot; tab or choose another registration method. You can also configure your company to stop using the PIS number and simply get the employee&apos;s document..
        '''</summary>
        Friend Shared ReadOnly Property P653() As String
            Get
                Return ResourceManager.GetString("P653", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to transfer leave balance..
        '''</summary>
        Friend Shared ReadOnly Property P6530() As String
            Get
                Return ResourceManager.GetString("P6530", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Requests in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6531() As String
            Get
                Return ResourceManager.GetString("P6531", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible consult own requestes.
        '''</summary>
        Friend Shared ReadOnly Property P6532() As String
            Get
                Return ResourceManager.GetString("P6532", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed consult own requestes..
        '''</summary>
        Friend Shared ReadOnly Property P6533() As String
            Get
                Return ResourceManager.GetString("P6533", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to create its own requests..
        '''</summary>
        Friend Shared ReadOnly Property P6534() As String
            Get
                Return ResourceManager.GetString("P6534", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create its own requests..
        '''</summary>
        Friend Shared ReadOnly Property P6535() As String
            Get
                Return ResourceManager.GetString("P6535", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve reimbursement for a leave period only by logging in in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6536() As String
            Get
                Return ResourceManager.GetString("P6536", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve reimbursement for a leave period only by logging in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6537() As String
            Get
                Return ResourceManager.GetString("P6537", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to comtest own requests..
        '''</summary>
        Friend Shared ReadOnly Property P6538() As String
            Get
                Return ResourceManager.GetString("P6538", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest own requests..
        '''</summary>
        Friend Shared ReadOnly Property P6539() As String
            Get
                Return ResourceManager.GetString("P6539", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter Employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P654() As String
            Get
                Return ResourceManager.GetString("P654", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult own requests administrative documents.
        '''</summary>
        Friend Shared ReadOnly Property P6540() As String
            Get
                Return ResourceManager.GetString("P6540", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult own requests administrative documents..
        '''</summary>
        Friend Shared ReadOnly Property P6541() As String
            Get
                Return ResourceManager.GetString("P6541", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to create own requests administrative documents..
        '''</summary>
        Friend Shared ReadOnly Property P6542() As String
            Get
                Return ResourceManager.GetString("P6542", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create own requests administrative documents..
        '''</summary>
        Friend Shared ReadOnly Property P6543() As String
            Get
                Return ResourceManager.GetString("P6543", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to comtest own requests administrative documents..
        '''</summary>
        Friend Shared ReadOnly Property P6544() As String
            Get
                Return ResourceManager.GetString("P6544", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest own requests administrative documents..
        '''</summary>
        Friend Shared ReadOnly Property P6545() As String
            Get
                Return ResourceManager.GetString("P6545", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult own requests time balance reimbursement.
        '''</summary>
        Friend Shared ReadOnly Property P6546() As String
            Get
                Return ResourceManager.GetString("P6546", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult own requests time balance reimbursement..
        '''</summary>
        Friend Shared ReadOnly Property P6547() As String
            Get
                Return ResourceManager.GetString("P6547", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to create own requests time balance reimbursement..
        '''</summary>
        Friend Shared ReadOnly Property P6548() As String
            Get
                Return ResourceManager.GetString("P6548", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create own requests time balance reimbursement..
        '''</summary>
        Friend Shared ReadOnly Property P6549() As String
            Get
                Return ResourceManager.GetString("P6549", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to enter Employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P655() As String
            Get
                Return ResourceManager.GetString("P655", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to comtest own requests time balance reimbursement..
        '''</summary>
        Friend Shared ReadOnly Property P6550() As String
            Get
                Return ResourceManager.GetString("P6550", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest own requests time balance reimbursement..
        '''</summary>
        Friend Shared ReadOnly Property P6551() As String
            Get
                Return ResourceManager.GetString("P6551", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult own requests overtime.
        '''</summary>
        Friend Shared ReadOnly Property P6552() As String
            Get
                Return ResourceManager.GetString("P6552", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult own requests overtime..
        '''</summary>
        Friend Shared ReadOnly Property P6553() As String
            Get
                Return ResourceManager.GetString("P6553", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to create own requests overtime..
        '''</summary>
        Friend Shared ReadOnly Property P6554() As String
            Get
                Return ResourceManager.GetString("P6554", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create own requests overtime..
        '''</summary>
        Friend Shared ReadOnly Property P6555() As String
            Get
                Return ResourceManager.GetString("P6555", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to comtest own requests overtime..
        '''</summary>
        Friend Shared ReadOnly Property P6556() As String
            Get
                Return ResourceManager.GetString("P6556", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest own requests overtime..
        '''</summary>
        Friend Shared ReadOnly Property P6557() As String
            Get
                Return ResourceManager.GetString("P6557", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter the company data of employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6558() As String
            Get
                Return ResourceManager.GetString("P6558", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to enter the company data of employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6559() As String
            Get
                Return ResourceManager.GetString("P6559", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The fingerprint could not be recognized..
        '''</summary>
        Friend Shared ReadOnly Property P656() As String
            Get
                Return ResourceManager.GetString("P656", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view schedules in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6560() As String
            Get
                Return ResourceManager.GetString("P6560", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to view schedules in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6561() As String
            Get
                Return ResourceManager.GetString("P6561", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view own schedules..
        '''</summary>
        Friend Shared ReadOnly Property P6562() As String
            Get
                Return ResourceManager.GetString("P6562", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view own schedules..
        '''</summary>
        Friend Shared ReadOnly Property P6563() As String
            Get
                Return ResourceManager.GetString("P6563", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view schedules of employees only in a specific company..
        '''</summary>
        Friend Shared ReadOnly Property P6564() As String
            Get
                Return ResourceManager.GetString("P6564", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view schedules of employees in a specific company..
        '''</summary>
        Friend Shared ReadOnly Property P6565() As String
            Get
                Return ResourceManager.GetString("P6565", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to fill out employees&apos; schedules in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6566() As String
            Get
                Return ResourceManager.GetString("P6566", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to fill out employees&apos; schedules in Careers Package.
        '''</summary>
        Friend Shared ReadOnly Property P6567() As String
            Get
                Return ResourceManager.GetString("P6567", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to adjust employees&apos; schedules in Careers Package.
        '''</summary>
        Friend Shared ReadOnly Property P6568() As String
            Get
                Return ResourceManager.GetString("P6568", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to adjust employees&apos; schedules in Careers Package.
        '''</summary>
        Friend Shared ReadOnly Property P6569() As String
            Get
                Return ResourceManager.GetString("P6569", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Please check the employee&apos;s name, PIS number or put the entire PIS number followed by Ok in the box below..
        '''</summary>
        Friend Shared ReadOnly Property P657() As String
            Get
                Return ResourceManager.GetString("P657", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6570() As String
            Get
                Return ResourceManager.GetString("P6570", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6571() As String
            Get
                Return ResourceManager.GetString("P6571", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6572() As String
            Get
                Return ResourceManager.GetString("P6572", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6573() As String
            Get
                Return ResourceManager.GetString("P6573", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to create employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6574() As String
            Get
                Return ResourceManager.GetString("P6574", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6575() As String
            Get
                Return ResourceManager.GetString("P6575", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to confest employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6576() As String
            Get
                Return ResourceManager.GetString("P6576", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6577() As String
            Get
                Return ResourceManager.GetString("P6577", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to deal with employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6578() As String
            Get
                Return ResourceManager.GetString("P6578", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to deal with employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6579() As String
            Get
                Return ResourceManager.GetString("P6579", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The fingerprint was not found in his/her document list..
        '''</summary>
        Friend Shared ReadOnly Property P658() As String
            Get
                Return ResourceManager.GetString("P658", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible deal with documents.
        '''</summary>
        Friend Shared ReadOnly Property P6580() As String
            Get
                Return ResourceManager.GetString("P6580", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to deal with documents.
        '''</summary>
        Friend Shared ReadOnly Property P6581() As String
            Get
                Return ResourceManager.GetString("P6581", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible deal with occurrences.
        '''</summary>
        Friend Shared ReadOnly Property P6582() As String
            Get
                Return ResourceManager.GetString("P6582", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to deal with occurrences.
        '''</summary>
        Friend Shared ReadOnly Property P6583() As String
            Get
                Return ResourceManager.GetString("P6583", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6584() As String
            Get
                Return ResourceManager.GetString("P6584", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6585() As String
            Get
                Return ResourceManager.GetString("P6585", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6586() As String
            Get
                Return ResourceManager.GetString("P6586", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6587() As String
            Get
                Return ResourceManager.GetString("P6587", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to adjust this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6588() As String
            Get
                Return ResourceManager.GetString("P6588", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to adjust this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6589() As String
            Get
                Return ResourceManager.GetString("P6589", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Congrats! {0} will receive the &quot;{1}&quot; benefit for doing the selfie on the toolbox..
        '''</summary>
        Friend Shared ReadOnly Property P659() As String
            Get
                Return ResourceManager.GetString("P659", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6590() As String
            Get
                Return ResourceManager.GetString("P6590", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve this type of request from an isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6591() As String
            Get
                Return ResourceManager.GetString("P6591", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to implement this type of request in DP100 loggin in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6592() As String
            Get
                Return ResourceManager.GetString("P6592", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to implement this type of request in DP100 loggin in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6593() As String
            Get
                Return ResourceManager.GetString("P6593", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to consult this type of request after its retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6594() As String
            Get
                Return ResourceManager.GetString("P6594", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult this type of request after its retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6595() As String
            Get
                Return ResourceManager.GetString("P6595", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter schedules by logging in in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6596() As String
            Get
                Return ResourceManager.GetString("P6596", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter schedules by logging in in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6597() As String
            Get
                Return ResourceManager.GetString("P6597", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter schedules exchange..
        '''</summary>
        Friend Shared ReadOnly Property P6598() As String
            Get
                Return ResourceManager.GetString("P6598", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed enter schedules exchange by logging in in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6599() As String
            Get
                Return ResourceManager.GetString("P6599", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Movements.
        '''</summary>
        Friend Shared ReadOnly Property P66() As String
            Get
                Return ResourceManager.GetString("P66", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to If you enter that the movement/schedule needs the consent of the leader in the common careers, it will not be possible to return this configuration with you logged in.........
        '''</summary>
        Friend Shared ReadOnly Property P660() As String
            Get
                Return ResourceManager.GetString("P660", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; time balance reimbursement in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6600() As String
            Get
                Return ResourceManager.GetString("P6600", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed approve employees&apos; time balance reimbursement in Careers Pack.
        '''</summary>
        Friend Shared ReadOnly Property P6601() As String
            Get
                Return ResourceManager.GetString("P6601", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to update employees historical data in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6602() As String
            Get
                Return ResourceManager.GetString("P6602", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to update employees historical data in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6603() As String
            Get
                Return ResourceManager.GetString("P6603", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Employees has no schedules for this period. Find out if the employee is allowed to consult such modality of schedules in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6604() As String
            Get
                Return ResourceManager.GetString("P6604", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6605() As String
            Get
                Return ResourceManager.GetString("P6605", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; documents and occurrences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6606() As String
            Get
                Return ResourceManager.GetString("P6606", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to implement employees&apos; documents and occurrences in DP100 loggin in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6607() As String
            Get
                Return ResourceManager.GetString("P6607", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to implement employees&apos; documents and occurrences in DP100 loggin in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6608() As String
            Get
                Return ResourceManager.GetString("P6608", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to comtest this type of documents and occurrences of their employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6609() As String
            Get
                Return ResourceManager.GetString("P6609", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to enter schedule exchanges..
        '''</summary>
        Friend Shared ReadOnly Property P661() As String
            Get
                Return ResourceManager.GetString("P661", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to comtest this type of documents and occurrences of their employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6610() As String
            Get
                Return ResourceManager.GetString("P6610", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to create its own requests documents..
        '''</summary>
        Friend Shared ReadOnly Property P6611() As String
            Get
                Return ResourceManager.GetString("P6611", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to create its own requests documents..
        '''</summary>
        Friend Shared ReadOnly Property P6612() As String
            Get
                Return ResourceManager.GetString("P6612", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter Employees in Toolbox Desktop..
        '''</summary>
        Friend Shared ReadOnly Property P6613() As String
            Get
                Return ResourceManager.GetString("P6613", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Disallowed to enter Employees in Toolbox Desktop..
        '''</summary>
        Friend Shared ReadOnly Property P6614() As String
            Get
                Return ResourceManager.GetString("P6614", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view period schedules in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6615() As String
            Get
                Return ResourceManager.GetString("P6615", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view period schedules in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6616() As String
            Get
                Return ResourceManager.GetString("P6616", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view own period schedules..
        '''</summary>
        Friend Shared ReadOnly Property P6617() As String
            Get
                Return ResourceManager.GetString("P6617", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view own period schedules..
        '''</summary>
        Friend Shared ReadOnly Property P6618() As String
            Get
                Return ResourceManager.GetString("P6618", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view employee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6619() As String
            Get
                Return ResourceManager.GetString("P6619", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is not possible to leave the field blank.....
        '''</summary>
        Friend Shared ReadOnly Property P662() As String
            Get
                Return ResourceManager.GetString("P662", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to employee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6620() As String
            Get
                Return ResourceManager.GetString("P6620", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter employee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6621() As String
            Get
                Return ResourceManager.GetString("P6621", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed enter employee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6622() As String
            Get
                Return ResourceManager.GetString("P6622", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6623() As String
            Get
                Return ResourceManager.GetString("P6623", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed approve empolyee&apos;s workdays in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6624() As String
            Get
                Return ResourceManager.GetString("P6624", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter their own workdays requests, CC or user groups in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6625() As String
            Get
                Return ResourceManager.GetString("P6625", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed enter their own workdays requests, CC or user groups in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6626() As String
            Get
                Return ResourceManager.GetString("P6626", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter their own workdays requests, CC or user groups in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6627() As String
            Get
                Return ResourceManager.GetString("P6627", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed enter their own workdays requests, CC or user groups in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6628() As String
            Get
                Return ResourceManager.GetString("P6628", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employee time balance in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6629() As String
            Get
                Return ResourceManager.GetString("P6629", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter the employees as Delegates..
        '''</summary>
        Friend Shared ReadOnly Property P663() As String
            Get
                Return ResourceManager.GetString("P663", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed approve employee time balance in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6630() As String
            Get
                Return ResourceManager.GetString("P6630", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult employee&apos;s time balance in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6631() As String
            Get
                Return ResourceManager.GetString("P6631", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult employee&apos;s time balance in Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6632() As String
            Get
                Return ResourceManager.GetString("P6632", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view employee weekly schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6633() As String
            Get
                Return ResourceManager.GetString("P6633", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view employee weekly schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6634() As String
            Get
                Return ResourceManager.GetString("P6634", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter the employee&apos;s weekly schedule in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6635() As String
            Get
                Return ResourceManager.GetString("P6635", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter the employee&apos;s weekly schedule in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6636() As String
            Get
                Return ResourceManager.GetString("P6636", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employee&apos;s weekly schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6637() As String
            Get
                Return ResourceManager.GetString("P6637", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employee&apos;s weekly schedule in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6638() As String
            Get
                Return ResourceManager.GetString("P6638", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter employees&apos; absences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6639() As String
            Get
                Return ResourceManager.GetString("P6639", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You cannot remove this user because it is already part of the &quot;{0}&quot; group..
        '''</summary>
        Friend Shared ReadOnly Property P664() As String
            Get
                Return ResourceManager.GetString("P664", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter employees&apos; absences in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6640() As String
            Get
                Return ResourceManager.GetString("P6640", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; absence in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6641() As String
            Get
                Return ResourceManager.GetString("P6641", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; absence in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6642() As String
            Get
                Return ResourceManager.GetString("P6642", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to concest employees&apos; absence in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6643() As String
            Get
                Return ResourceManager.GetString("P6643", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest employees&apos; absence in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6644() As String
            Get
                Return ResourceManager.GetString("P6644", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view formal documents in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6645() As String
            Get
                Return ResourceManager.GetString("P6645", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view formal documents in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6646() As String
            Get
                Return ResourceManager.GetString("P6646", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter formal documents in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6647() As String
            Get
                Return ResourceManager.GetString("P6647", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter formal documents in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6648() As String
            Get
                Return ResourceManager.GetString("P6648", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve formal documents in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6649() As String
            Get
                Return ResourceManager.GetString("P6649", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only the addresses will be updated, including your user. You can update only the other personal data if you click &quot;Change Personal Data&quot; in the &quot;User&quot; menu of the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P665() As String
            Get
                Return ResourceManager.GetString("P665", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve formal documents in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6650() As String
            Get
                Return ResourceManager.GetString("P6650", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter formal documents implemented in DP100 via Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6651() As String
            Get
                Return ResourceManager.GetString("P6651", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter formal documents implemented in DP100 via Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6652() As String
            Get
                Return ResourceManager.GetString("P6652", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult employees&apos; formal documents in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6653() As String
            Get
                Return ResourceManager.GetString("P6653", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult employees&apos; formal documents in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6654() As String
            Get
                Return ResourceManager.GetString("P6654", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible also, to create an administrative document in a later period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6655() As String
            Get
                Return ResourceManager.GetString("P6655", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed also, to create an administrative document in a later period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6656() As String
            Get
                Return ResourceManager.GetString("P6656", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to To implement or approve a document or occurrence that needs to be re-settled in the Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6657() As String
            Get
                Return ResourceManager.GetString("P6657", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to request employees&apos; balance sheet in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6658() As String
            Get
                Return ResourceManager.GetString("P6658", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to request employees&apos; balance sheet in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6659() As String
            Get
                Return ResourceManager.GetString("P6659", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Only your addresses will be updated..
        '''</summary>
        Friend Shared ReadOnly Property P666() As String
            Get
                Return ResourceManager.GetString("P666", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult history of deals and formal documents of employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6660() As String
            Get
                Return ResourceManager.GetString("P6660", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult history of deals and formal documents of employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6661() As String
            Get
                Return ResourceManager.GetString("P6661", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to update personal data of employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6662() As String
            Get
                Return ResourceManager.GetString("P6662", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to To approve this type of request, you must be an employee&apos;s delegate. If there is no delegate, you will not be able to approve..
        '''</summary>
        Friend Shared ReadOnly Property P6663() As String
            Get
                Return ResourceManager.GetString("P6663", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to To adjust this type of request, it is necessary that the employee is considered your employee or authorized for that modality. It is worth remembering that if there is only a delegate, only he can adjust..
        '''</summary>
        Friend Shared ReadOnly Property P6664() As String
            Get
                Return ResourceManager.GetString("P6664", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to view this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6665() As String
            Get
                Return ResourceManager.GetString("P6665", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to view this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6666() As String
            Get
                Return ResourceManager.GetString("P6666", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible enter this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6667() As String
            Get
                Return ResourceManager.GetString("P6667", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6668() As String
            Get
                Return ResourceManager.GetString("P6668", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible adjust this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6669() As String
            Get
                Return ResourceManager.GetString("P6669", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to You are new {0}! The {2} has appropriately added to your list.  If you were not yet {0} of any department, you are our employee by the {3} by the {1}..
        '''</summary>
        Friend Shared ReadOnly Property P667() As String
            Get
                Return ResourceManager.GetString("P667", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed adjust this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6670() As String
            Get
                Return ResourceManager.GetString("P6670", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6671() As String
            Get
                Return ResourceManager.GetString("P6671", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed approve this type of request from a group isolated employee in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6672() As String
            Get
                Return ResourceManager.GetString("P6672", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult this type of request from a group isolated employee after its retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6673() As String
            Get
                Return ResourceManager.GetString("P6673", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult this type of request from a group isolated employee after its retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6674() As String
            Get
                Return ResourceManager.GetString("P6674", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to enter a new vacation request of employees by logging in in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6675() As String
            Get
                Return ResourceManager.GetString("P6675", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter a new vacation request of employees by logging in in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P6676() As String
            Get
                Return ResourceManager.GetString("P6676", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve leave for employees..
        '''</summary>
        Friend Shared ReadOnly Property P6677() As String
            Get
                Return ResourceManager.GetString("P6677", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve leave for employees..
        '''</summary>
        Friend Shared ReadOnly Property P6678() As String
            Get
                Return ResourceManager.GetString("P6678", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to adjust leave of employees..
        '''</summary>
        Friend Shared ReadOnly Property P6679() As String
            Get
                Return ResourceManager.GetString("P6679", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to The update of this type of request is not already allowed in the Careers Package..
        '''</summary>
        Friend Shared ReadOnly Property P668() As String
            Get
                Return ResourceManager.GetString("P668", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to adjust leave of employees..
        '''</summary>
        Friend Shared ReadOnly Property P6680() As String
            Get
                Return ResourceManager.GetString("P6680", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult this type of request from a group isolated employee in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6681() As String
            Get
                Return ResourceManager.GetString("P6681", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult this type of request from a group isolated employee in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6682() As String
            Get
                Return ResourceManager.GetString("P6682", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; requests in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6683() As String
            Get
                Return ResourceManager.GetString("P6683", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; requests in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6684() As String
            Get
                Return ResourceManager.GetString("P6684", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to nullify employees&apos; leave in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6685() As String
            Get
                Return ResourceManager.GetString("P6685", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to nullify employees&apos; leave in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6686() As String
            Get
                Return ResourceManager.GetString("P6686", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to conjure leave the employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6687() As String
            Get
                Return ResourceManager.GetString("P6687", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to conjure leave the employees in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6688() As String
            Get
                Return ResourceManager.GetString("P6688", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; leave in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6689() As String
            Get
                Return ResourceManager.GetString("P6689", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your {0}! .
        '''</summary>
        Friend Shared ReadOnly Property P669() As String
            Get
                Return ResourceManager.GetString("P669", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; leave in Careers Pack, in a posterior period of their retroactive period..
        '''</summary>
        Friend Shared ReadOnly Property P6690() As String
            Get
                Return ResourceManager.GetString("P6690", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Note.
        '''</summary>
        Friend Shared ReadOnly Property P6691() As String
            Get
                Return ResourceManager.GetString("P6691", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Absense.
        '''</summary>
        Friend Shared ReadOnly Property P6692() As String
            Get
                Return ResourceManager.GetString("P6692", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to enter employees&apos; absences in Careers Pack, implemented in Toolboxes via Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6693() As String
            Get
                Return ResourceManager.GetString("P6693", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to enter employees&apos; absences in Careers Pack, implemented in Toolboxes via Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6694() As String
            Get
                Return ResourceManager.GetString("P6694", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to It is possible to consult employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6695() As String
            Get
                Return ResourceManager.GetString("P6695", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6696() As String
            Get
                Return ResourceManager.GetString("P6696", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to approve employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6697() As String
            Get
                Return ResourceManager.GetString("P6697", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to approve employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6698() As String
            Get
                Return ResourceManager.GetString("P6698", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to contest employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6699() As String
            Get
                Return ResourceManager.GetString("P6699", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Your company.
        '''</summary>
        Friend Shared ReadOnly Property P67() As String
            Get
                Return ResourceManager.GetString("P67", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P670() As String
            Get
                Return ResourceManager.GetString("P670", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to contest employees&apos; absence, in a posterior period of their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6700() As String
            Get
                Return ResourceManager.GetString("P6700", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Possible to consult the employees&apos; leave dissolutions, after their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6701() As String
            Get
                Return ResourceManager.GetString("P6701", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Not allowed to consult the employees&apos; leave dissolutions, after their retroactive period in Careers Pack..
        '''</summary>
        Friend Shared ReadOnly Property P6702() As String
            Get
                Return ResourceManager.GetString("P6702", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Toolbox.
        '''</summary>
        Friend Shared ReadOnly Property P6703() As String
            Get
                Return ResourceManager.GetString("P6703", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
