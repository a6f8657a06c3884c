Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P4834() As String
            Get
                Return ResourceManager.GetString("P4834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4835() As String
            Get
                Return ResourceManager.GetString("P4835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4836() As String
            Get
                Return ResourceManager.GetString("P4836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4837() As String
            Get
                Return ResourceManager.GetString("P4837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4838() As String
            Get
                Return ResourceManager.GetString("P4838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4839() As String
            Get
                Return ResourceManager.GetString("P4839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P484() As String
            Get
                Return ResourceManager.GetString("P484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4840() As String
            Get
                Return ResourceManager.GetString("P4840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4841() As String
            Get
                Return ResourceManager.GetString("P4841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4842() As String
            Get
                Return ResourceManager.GetString("P4842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4843() As String
            Get
                Return ResourceManager.GetString("P4843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4844() As String
            Get
                Return ResourceManager.GetString("P4844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4845() As String
            Get
                Return ResourceManager.GetString("P4845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4846() As String
            Get
                Return ResourceManager.GetString("P4846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4847() As String
            Get
                Return ResourceManager.GetString("P4847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4848() As String
            Get
                Return ResourceManager.GetString("P4848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4849() As String
            Get
                Return ResourceManager.GetString("P4849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P485() As String
            Get
                Return ResourceManager.GetString("P485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4850() As String
            Get
                Return ResourceManager.GetString("P4850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4851() As String
            Get
                Return ResourceManager.GetString("P4851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4852() As String
            Get
                Return ResourceManager.GetString("P4852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4853() As String
            Get
                Return ResourceManager.GetString("P4853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4854() As String
            Get
                Return ResourceManager.GetString("P4854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4855() As String
            Get
                Return ResourceManager.GetString("P4855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4856() As String
            Get
                Return ResourceManager.GetString("P4856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4857() As String
            Get
                Return ResourceManager.GetString("P4857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4858() As String
            Get
                Return ResourceManager.GetString("P4858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4859() As String
            Get
                Return ResourceManager.GetString("P4859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P486() As String
            Get
                Return ResourceManager.GetString("P486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4860() As String
            Get
                Return ResourceManager.GetString("P4860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4861() As String
            Get
                Return ResourceManager.GetString("P4861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4862() As String
            Get
                Return ResourceManager.GetString("P4862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4863() As String
            Get
                Return ResourceManager.GetString("P4863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4864() As String
            Get
                Return ResourceManager.GetString("P4864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4865() As String
            Get
                Return ResourceManager.GetString("P4865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4866() As String
            Get
                Return ResourceManager.GetString("P4866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4867() As String
            Get
                Return ResourceManager.GetString("P4867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4868() As String
            Get
                Return ResourceManager.GetString("P4868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4869() As String
            Get
                Return ResourceManager.GetString("P4869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P487() As String
            Get
                Return ResourceManager.GetString("P487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4870() As String
            Get
                Return ResourceManager.GetString("P4870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4871() As String
            Get
                Return ResourceManager.GetString("P4871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4872() As String
            Get
                Return ResourceManager.GetString("P4872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4873() As String
            Get
                Return ResourceManager.GetString("P4873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4874() As String
            Get
                Return ResourceManager.GetString("P4874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4875() As String
            Get
                Return ResourceManager.GetString("P4875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4876() As String
            Get
                Return ResourceManager.GetString("P4876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4877() As String
            Get
                Return ResourceManager.GetString("P4877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4878() As String
            Get
                Return ResourceManager.GetString("P4878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4879() As String
            Get
                Return ResourceManager.GetString("P4879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P488() As String
            Get
                Return ResourceManager.GetString("P488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4880() As String
            Get
                Return ResourceManager.GetString("P4880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4881() As String
            Get
                Return ResourceManager.GetString("P4881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4882() As String
            Get
                Return ResourceManager.GetString("P4882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4883() As String
            Get
                Return ResourceManager.GetString("P4883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4884() As String
            Get
                Return ResourceManager.GetString("P4884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4885() As String
            Get
                Return ResourceManager.GetString("P4885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4886() As String
            Get
                Return ResourceManager.GetString("P4886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4887() As String
            Get
                Return ResourceManager.GetString("P4887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4888() As String
            Get
                Return ResourceManager.GetString("P4888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4889() As String
            Get
                Return ResourceManager.GetString("P4889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P489() As String
            Get
                Return ResourceManager.GetString("P489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4890() As String
            Get
                Return ResourceManager.GetString("P4890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4891() As String
            Get
                Return ResourceManager.GetString("P4891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4892() As String
            Get
                Return ResourceManager.GetString("P4892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4893() As String
            Get
                Return ResourceManager.GetString("P4893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4894() As String
            Get
                Return ResourceManager.GetString("P4894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4895() As String
            Get
                Return ResourceManager.GetString("P4895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4896() As String
            Get
                Return ResourceManager.GetString("P4896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4897() As String
            Get
                Return ResourceManager.GetString("P4897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4898() As String
            Get
                Return ResourceManager.GetString("P4898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4899() As String
            Get
                Return ResourceManager.GetString("P4899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P49() As String
            Get
                Return ResourceManager.GetString("P49", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P490() As String
            Get
                Return ResourceManager.GetString("P490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4900() As String
            Get
                Return ResourceManager.GetString("P4900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4901() As String
            Get
                Return ResourceManager.GetString("P4901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4902() As String
            Get
                Return ResourceManager.GetString("P4902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4903() As String
            Get
                Return ResourceManager.GetString("P4903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4904() As String
            Get
                Return ResourceManager.GetString("P4904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4905() As String
            Get
                Return ResourceManager.GetString("P4905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4906() As String
            Get
                Return ResourceManager.GetString("P4906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4907() As String
            Get
                Return ResourceManager.GetString("P4907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4908() As String
            Get
                Return ResourceManager.GetString("P4908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4909() As String
            Get
                Return ResourceManager.GetString("P4909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P491() As String
            Get
                Return ResourceManager.GetString("P491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4910() As String
            Get
                Return ResourceManager.GetString("P4910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4911() As String
            Get
                Return ResourceManager.GetString("P4911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4912() As String
            Get
                Return ResourceManager.GetString("P4912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4913() As String
            Get
                Return ResourceManager.GetString("P4913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4914() As String
            Get
                Return ResourceManager.GetString("P4914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4915() As String
            Get
                Return ResourceManager.GetString("P4915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4916() As String
            Get
                Return ResourceManager.GetString("P4916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4917() As String
            Get
                Return ResourceManager.GetString("P4917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4918() As String
            Get
                Return ResourceManager.GetString("P4918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4919() As String
            Get
                Return ResourceManager.GetString("P4919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P492() As String
            Get
                Return ResourceManager.GetString("P492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4920() As String
            Get
                Return ResourceManager.GetString("P4920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4921() As String
            Get
                Return ResourceManager.GetString("P4921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4922() As String
            Get
                Return ResourceManager.GetString("P4922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4923() As String
            Get
                Return ResourceManager.GetString("P4923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4924() As String
            Get
                Return ResourceManager.GetString("P4924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4925() As String
            Get
                Return ResourceManager.GetString("P4925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4926() As String
            Get
                Return ResourceManager.GetString("P4926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4927() As String
            Get
                Return ResourceManager.GetString("P4927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4928() As String
            Get
                Return ResourceManager.GetString("P4928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4929() As String
            Get
                Return ResourceManager.GetString("P4929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P493() As String
            Get
                Return ResourceManager.GetString("P493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4930() As String
            Get
                Return ResourceManager.GetString("P4930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4931() As String
            Get
                Return ResourceManager.GetString("P4931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4932() As String
            Get
                Return ResourceManager.GetString("P4932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4933() As String
            Get
                Return ResourceManager.GetString("P4933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4934() As String
            Get
                Return ResourceManager.GetString("P4934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4935() As String
            Get
                Return ResourceManager.GetString("P4935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4936() As String
            Get
                Return ResourceManager.GetString("P4936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4937() As String
            Get
                Return ResourceManager.GetString("P4937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4938() As String
            Get
                Return ResourceManager.GetString("P4938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4939() As String
            Get
                Return ResourceManager.GetString("P4939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P494() As String
            Get
                Return ResourceManager.GetString("P494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4940() As String
            Get
                Return ResourceManager.GetString("P4940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4941() As String
            Get
                Return ResourceManager.GetString("P4941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4942() As String
            Get
                Return ResourceManager.GetString("P4942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4943() As String
            Get
                Return ResourceManager.GetString("P4943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4944() As String
            Get
                Return ResourceManager.GetString("P4944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4945() As String
            Get
                Return ResourceManager.GetString("P4945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4946() As String
            Get
                Return ResourceManager.GetString("P4946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4947() As String
            Get
                Return ResourceManager.GetString("P4947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4948() As String
            Get
                Return ResourceManager.GetString("P4948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4949() As String
            Get
                Return ResourceManager.GetString("P4949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P495() As String
            Get
                Return ResourceManager.GetString("P495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4950() As String
            Get
                Return ResourceManager.GetString("P4950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4951() As String
            Get
                Return ResourceManager.GetString("P4951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4952() As String
            Get
                Return ResourceManager.GetString("P4952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4953() As String
            Get
                Return ResourceManager.GetString("P4953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4954() As String
            Get
                Return ResourceManager.GetString("P4954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4955() As String
            Get
                Return ResourceManager.GetString("P4955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4956() As String
            Get
                Return ResourceManager.GetString("P4956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4957() As String
            Get
                Return ResourceManager.GetString("P4957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4958() As String
            Get
                Return ResourceManager.GetString("P4958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4959() As String
            Get
                Return ResourceManager.GetString("P4959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P496() As String
            Get
                Return ResourceManager.GetString("P496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4960() As String
            Get
                Return ResourceManager.GetString("P4960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4961() As String
            Get
                Return ResourceManager.GetString("P4961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4962() As String
            Get
                Return ResourceManager.GetString("P4962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4963() As String
            Get
                Return ResourceManager.GetString("P4963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4964() As String
            Get
                Return ResourceManager.GetString("P4964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4965() As String
            Get
                Return ResourceManager.GetString("P4965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4966() As String
            Get
                Return ResourceManager.GetString("P4966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4967() As String
            Get
                Return ResourceManager.GetString("P4967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4968() As String
            Get
                Return ResourceManager.GetString("P4968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4969() As String
            Get
                Return ResourceManager.GetString("P4969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P497() As String
            Get
                Return ResourceManager.GetString("P497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4970() As String
            Get
                Return ResourceManager.GetString("P4970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4971() As String
            Get
                Return ResourceManager.GetString("P4971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4972() As String
            Get
                Return ResourceManager.GetString("P4972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4973() As String
            Get
                Return ResourceManager.GetString("P4973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4974() As String
            Get
                Return ResourceManager.GetString("P4974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4975() As String
            Get
                Return ResourceManager.GetString("P4975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4976() As String
            Get
                Return ResourceManager.GetString("P4976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4977() As String
            Get
                Return ResourceManager.GetString("P4977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4978() As String
            Get
                Return ResourceManager.GetString("P4978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4979() As String
            Get
                Return ResourceManager.GetString("P4979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P498() As String
            Get
                Return ResourceManager.GetString("P498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4980() As String
            Get
                Return ResourceManager.GetString("P4980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4981() As String
            Get
                Return ResourceManager.GetString("P4981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4982() As String
            Get
                Return ResourceManager.GetString("P4982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4983() As String
            Get
                Return ResourceManager.GetString("P4983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4984() As String
            Get
                Return ResourceManager.GetString("P4984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4985() As String
            Get
                Return ResourceManager.GetString("P4985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4986() As String
            Get
                Return ResourceManager.GetString("P4986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4987() As String
            Get
                Return ResourceManager.GetString("P4987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4988() As String
            Get
                Return ResourceManager.GetString("P4988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4989() As String
            Get
                Return ResourceManager.GetString("P4989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P499() As String
            Get
                Return ResourceManager.GetString("P499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4990() As String
            Get
                Return ResourceManager.GetString("P4990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4991() As String
            Get
                Return ResourceManager.GetString("P4991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4992() As String
            Get
                Return ResourceManager.GetString("P4992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4993() As String
            Get
                Return ResourceManager.GetString("P4993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4994() As String
            Get
                Return ResourceManager.GetString("P4994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4995() As String
            Get
                Return ResourceManager.GetString("P4995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4996() As String
            Get
                Return ResourceManager.GetString("P4996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4997() As String
            Get
                Return ResourceManager.GetString("P4997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4998() As String
            Get
                Return ResourceManager.GetString("P4998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P4999() As String
            Get
                Return ResourceManager.GetString("P4999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5() As String
            Get
                Return ResourceManager.GetString("P5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P50() As String
            Get
                Return ResourceManager.GetString("P50", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P500() As String
            Get
                Return ResourceManager.GetString("P500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5000() As String
            Get
                Return ResourceManager.GetString("P5000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5001() As String
            Get
                Return ResourceManager.GetString("P5001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5002() As String
            Get
                Return ResourceManager.GetString("P5002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5003() As String
            Get
                Return ResourceManager.GetString("P5003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5004() As String
            Get
                Return ResourceManager.GetString("P5004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5005() As String
            Get
                Return ResourceManager.GetString("P5005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5006() As String
            Get
                Return ResourceManager.GetString("P5006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5007() As String
            Get
                Return ResourceManager.GetString("P5007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5008() As String
            Get
                Return ResourceManager.GetString("P5008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5009() As String
            Get
                Return ResourceManager.GetString("P5009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P501() As String
            Get
                Return ResourceManager.GetString("P501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5010() As String
            Get
                Return ResourceManager.GetString("P5010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5011() As String
            Get
                Return ResourceManager.GetString("P5011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5012() As String
            Get
                Return ResourceManager.GetString("P5012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5013() As String
            Get
                Return ResourceManager.GetString("P5013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5014() As String
            Get
                Return ResourceManager.GetString("P5014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5015() As String
            Get
                Return ResourceManager.GetString("P5015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5016() As String
            Get
                Return ResourceManager.GetString("P5016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5017() As String
            Get
                Return ResourceManager.GetString("P5017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5018() As String
            Get
                Return ResourceManager.GetString("P5018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5019() As String
            Get
                Return ResourceManager.GetString("P5019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P502() As String
            Get
                Return ResourceManager.GetString("P502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5020() As String
            Get
                Return ResourceManager.GetString("P5020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5021() As String
            Get
                Return ResourceManager.GetString("P5021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5022() As String
            Get
                Return ResourceManager.GetString("P5022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5023() As String
            Get
                Return ResourceManager.GetString("P5023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5024() As String
            Get
                Return ResourceManager.GetString("P5024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5025() As String
            Get
                Return ResourceManager.GetString("P5025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5026() As String
            Get
                Return ResourceManager.GetString("P5026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5027() As String
            Get
                Return ResourceManager.GetString("P5027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5028() As String
            Get
                Return ResourceManager.GetString("P5028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5029() As String
            Get
                Return ResourceManager.GetString("P5029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P503() As String
            Get
                Return ResourceManager.GetString("P503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5030() As String
            Get
                Return ResourceManager.GetString("P5030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5031() As String
            Get
                Return ResourceManager.GetString("P5031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5032() As String
            Get
                Return ResourceManager.GetString("P5032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5033() As String
            Get
                Return ResourceManager.GetString("P5033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5034() As String
            Get
                Return ResourceManager.GetString("P5034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5035() As String
            Get
                Return ResourceManager.GetString("P5035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5036() As String
            Get
                Return ResourceManager.GetString("P5036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5037() As String
            Get
                Return ResourceManager.GetString("P5037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5038() As String
            Get
                Return ResourceManager.GetString("P5038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5039() As String
            Get
                Return ResourceManager.GetString("P5039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P504() As String
            Get
                Return ResourceManager.GetString("P504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5040() As String
            Get
                Return ResourceManager.GetString("P5040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5041() As String
            Get
                Return ResourceManager.GetString("P5041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5042() As String
            Get
                Return ResourceManager.GetString("P5042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5043() As String
            Get
                Return ResourceManager.GetString("P5043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5044() As String
            Get
                Return ResourceManager.GetString("P5044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5045() As String
            Get
                Return ResourceManager.GetString("P5045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5046() As String
            Get
                Return ResourceManager.GetString("P5046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5047() As String
            Get
                Return ResourceManager.GetString("P5047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5048() As String
            Get
                Return ResourceManager.GetString("P5048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5049() As String
            Get
                Return ResourceManager.GetString("P5049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P505() As String
            Get
                Return ResourceManager.GetString("P505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5050() As String
            Get
                Return ResourceManager.GetString("P5050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5051() As String
            Get
                Return ResourceManager.GetString("P5051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5052() As String
            Get
                Return ResourceManager.GetString("P5052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5053() As String
            Get
                Return ResourceManager.GetString("P5053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5054() As String
            Get
                Return ResourceManager.GetString("P5054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5055() As String
            Get
                Return ResourceManager.GetString("P5055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5056() As String
            Get
                Return ResourceManager.GetString("P5056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5057() As String
            Get
                Return ResourceManager.GetString("P5057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5058() As String
            Get
                Return ResourceManager.GetString("P5058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5059() As String
            Get
                Return ResourceManager.GetString("P5059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P506() As String
            Get
                Return ResourceManager.GetString("P506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5060() As String
            Get
                Return ResourceManager.GetString("P5060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5061() As String
            Get
                Return ResourceManager.GetString("P5061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5062() As String
            Get
                Return ResourceManager.GetString("P5062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5063() As String
            Get
                Return ResourceManager.GetString("P5063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5064() As String
            Get
                Return ResourceManager.GetString("P5064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5065() As String
            Get
                Return ResourceManager.GetString("P5065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5066() As String
            Get
                Return ResourceManager.GetString("P5066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5067() As String
            Get
                Return ResourceManager.GetString("P5067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5068() As String
            Get
                Return ResourceManager.GetString("P5068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5069() As String
            Get
                Return ResourceManager.GetString("P5069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P507() As String
            Get
                Return ResourceManager.GetString("P507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5070() As String
            Get
                Return ResourceManager.GetString("P5070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5071() As String
            Get
                Return ResourceManager.GetString("P5071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5072() As String
            Get
                Return ResourceManager.GetString("P5072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5073() As String
            Get
                Return ResourceManager.GetString("P5073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5074() As String
            Get
                Return ResourceManager.GetString("P5074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5075() As String
            Get
                Return ResourceManager.GetString("P5075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5076() As String
            Get
                Return ResourceManager.GetString("P5076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5077() As String
            Get
                Return ResourceManager.GetString("P5077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5078() As String
            Get
                Return ResourceManager.GetString("P5078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5079() As String
            Get
                Return ResourceManager.GetString("P5079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P508() As String
            Get
                Return ResourceManager.GetString("P508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5080() As String
            Get
                Return ResourceManager.GetString("P5080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5081() As String
            Get
                Return ResourceManager.GetString("P5081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5082() As String
            Get
                Return ResourceManager.GetString("P5082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5083() As String
            Get
                Return ResourceManager.GetString("P5083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5084() As String
            Get
                Return ResourceManager.GetString("P5084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5085() As String
            Get
                Return ResourceManager.GetString("P5085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5086() As String
            Get
                Return ResourceManager.GetString("P5086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5087() As String
            Get
                Return ResourceManager.GetString("P5087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5088() As String
            Get
                Return ResourceManager.GetString("P5088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5089() As String
            Get
                Return ResourceManager.GetString("P5089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P509() As String
            Get
                Return ResourceManager.GetString("P509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5090() As String
            Get
                Return ResourceManager.GetString("P5090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5091() As String
            Get
                Return ResourceManager.GetString("P5091", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
