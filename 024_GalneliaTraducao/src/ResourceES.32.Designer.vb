Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P593() As String
            Get
                Return ResourceManager.GetString("P593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5930() As String
            Get
                Return ResourceManager.GetString("P5930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5931() As String
            Get
                Return ResourceManager.GetString("P5931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5932() As String
            Get
                Return ResourceManager.GetString("P5932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5933() As String
            Get
                Return ResourceManager.GetString("P5933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5934() As String
            Get
                Return ResourceManager.GetString("P5934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5935() As String
            Get
                Return ResourceManager.GetString("P5935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5936() As String
            Get
                Return ResourceManager.GetString("P5936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5937() As String
            Get
                Return ResourceManager.GetString("P5937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5938() As String
            Get
                Return ResourceManager.GetString("P5938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5939() As String
            Get
                Return ResourceManager.GetString("P5939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P594() As String
            Get
                Return ResourceManager.GetString("P594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5940() As String
            Get
                Return ResourceManager.GetString("P5940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5941() As String
            Get
                Return ResourceManager.GetString("P5941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5942() As String
            Get
                Return ResourceManager.GetString("P5942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5943() As String
            Get
                Return ResourceManager.GetString("P5943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5944() As String
            Get
                Return ResourceManager.GetString("P5944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5945() As String
            Get
                Return ResourceManager.GetString("P5945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5946() As String
            Get
                Return ResourceManager.GetString("P5946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5947() As String
            Get
                Return ResourceManager.GetString("P5947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5948() As String
            Get
                Return ResourceManager.GetString("P5948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5949() As String
            Get
                Return ResourceManager.GetString("P5949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P595() As String
            Get
                Return ResourceManager.GetString("P595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5950() As String
            Get
                Return ResourceManager.GetString("P5950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5951() As String
            Get
                Return ResourceManager.GetString("P5951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5952() As String
            Get
                Return ResourceManager.GetString("P5952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5953() As String
            Get
                Return ResourceManager.GetString("P5953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5954() As String
            Get
                Return ResourceManager.GetString("P5954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5955() As String
            Get
                Return ResourceManager.GetString("P5955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5956() As String
            Get
                Return ResourceManager.GetString("P5956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5957() As String
            Get
                Return ResourceManager.GetString("P5957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5958() As String
            Get
                Return ResourceManager.GetString("P5958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5959() As String
            Get
                Return ResourceManager.GetString("P5959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P596() As String
            Get
                Return ResourceManager.GetString("P596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5960() As String
            Get
                Return ResourceManager.GetString("P5960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5961() As String
            Get
                Return ResourceManager.GetString("P5961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5962() As String
            Get
                Return ResourceManager.GetString("P5962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5963() As String
            Get
                Return ResourceManager.GetString("P5963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5964() As String
            Get
                Return ResourceManager.GetString("P5964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5965() As String
            Get
                Return ResourceManager.GetString("P5965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5966() As String
            Get
                Return ResourceManager.GetString("P5966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5967() As String
            Get
                Return ResourceManager.GetString("P5967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5968() As String
            Get
                Return ResourceManager.GetString("P5968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5969() As String
            Get
                Return ResourceManager.GetString("P5969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P597() As String
            Get
                Return ResourceManager.GetString("P597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5970() As String
            Get
                Return ResourceManager.GetString("P5970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5971() As String
            Get
                Return ResourceManager.GetString("P5971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5972() As String
            Get
                Return ResourceManager.GetString("P5972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5973() As String
            Get
                Return ResourceManager.GetString("P5973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5974() As String
            Get
                Return ResourceManager.GetString("P5974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5975() As String
            Get
                Return ResourceManager.GetString("P5975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5976() As String
            Get
                Return ResourceManager.GetString("P5976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5977() As String
            Get
                Return ResourceManager.GetString("P5977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5978() As String
            Get
                Return ResourceManager.GetString("P5978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5979() As String
            Get
                Return ResourceManager.GetString("P5979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P598() As String
            Get
                Return ResourceManager.GetString("P598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5980() As String
            Get
                Return ResourceManager.GetString("P5980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5981() As String
            Get
                Return ResourceManager.GetString("P5981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5982() As String
            Get
                Return ResourceManager.GetString("P5982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5983() As String
            Get
                Return ResourceManager.GetString("P5983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5984() As String
            Get
                Return ResourceManager.GetString("P5984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5985() As String
            Get
                Return ResourceManager.GetString("P5985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5986() As String
            Get
                Return ResourceManager.GetString("P5986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5987() As String
            Get
                Return ResourceManager.GetString("P5987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5988() As String
            Get
                Return ResourceManager.GetString("P5988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5989() As String
            Get
                Return ResourceManager.GetString("P5989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P599() As String
            Get
                Return ResourceManager.GetString("P599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5990() As String
            Get
                Return ResourceManager.GetString("P5990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5991() As String
            Get
                Return ResourceManager.GetString("P5991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5992() As String
            Get
                Return ResourceManager.GetString("P5992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5993() As String
            Get
                Return ResourceManager.GetString("P5993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5994() As String
            Get
                Return ResourceManager.GetString("P5994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5995() As String
            Get
                Return ResourceManager.GetString("P5995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5996() As String
            Get
                Return ResourceManager.GetString("P5996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5997() As String
            Get
                Return ResourceManager.GetString("P5997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5998() As String
            Get
                Return ResourceManager.GetString("P5998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5999() As String
            Get
                Return ResourceManager.GetString("P5999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6() As String
            Get
                Return ResourceManager.GetString("P6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P60() As String
            Get
                Return ResourceManager.GetString("P60", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P600() As String
            Get
                Return ResourceManager.GetString("P600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6000() As String
            Get
                Return ResourceManager.GetString("P6000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6001() As String
            Get
                Return ResourceManager.GetString("P6001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6002() As String
            Get
                Return ResourceManager.GetString("P6002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6003() As String
            Get
                Return ResourceManager.GetString("P6003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6004() As String
            Get
                Return ResourceManager.GetString("P6004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6005() As String
            Get
                Return ResourceManager.GetString("P6005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6006() As String
            Get
                Return ResourceManager.GetString("P6006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6007() As String
            Get
                Return ResourceManager.GetString("P6007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6008() As String
            Get
                Return ResourceManager.GetString("P6008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6009() As String
            Get
                Return ResourceManager.GetString("P6009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P601() As String
            Get
                Return ResourceManager.GetString("P601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6010() As String
            Get
                Return ResourceManager.GetString("P6010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6011() As String
            Get
                Return ResourceManager.GetString("P6011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6012() As String
            Get
                Return ResourceManager.GetString("P6012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6013() As String
            Get
                Return ResourceManager.GetString("P6013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6014() As String
            Get
                Return ResourceManager.GetString("P6014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6015() As String
            Get
                Return ResourceManager.GetString("P6015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6016() As String
            Get
                Return ResourceManager.GetString("P6016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6017() As String
            Get
                Return ResourceManager.GetString("P6017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6018() As String
            Get
                Return ResourceManager.GetString("P6018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6019() As String
            Get
                Return ResourceManager.GetString("P6019", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P602() As String
            Get
                Return ResourceManager.GetString("P602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6020() As String
            Get
                Return ResourceManager.GetString("P6020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6021() As String
            Get
                Return ResourceManager.GetString("P6021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6022() As String
            Get
                Return ResourceManager.GetString("P6022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6023() As String
            Get
                Return ResourceManager.GetString("P6023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6024() As String
            Get
                Return ResourceManager.GetString("P6024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6025() As String
            Get
                Return ResourceManager.GetString("P6025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6026() As String
            Get
                Return ResourceManager.GetString("P6026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6027() As String
            Get
                Return ResourceManager.GetString("P6027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6028() As String
            Get
                Return ResourceManager.GetString("P6028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6029() As String
            Get
                Return ResourceManager.GetString("P6029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P603() As String
            Get
                Return ResourceManager.GetString("P603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6030() As String
            Get
                Return ResourceManager.GetString("P6030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6031() As String
            Get
                Return ResourceManager.GetString("P6031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6032() As String
            Get
                Return ResourceManager.GetString("P6032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6033() As String
            Get
                Return ResourceManager.GetString("P6033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6034() As String
            Get
                Return ResourceManager.GetString("P6034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6035() As String
            Get
                Return ResourceManager.GetString("P6035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6036() As String
            Get
                Return ResourceManager.GetString("P6036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6037() As String
            Get
                Return ResourceManager.GetString("P6037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6038() As String
            Get
                Return ResourceManager.GetString("P6038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6039() As String
            Get
                Return ResourceManager.GetString("P6039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P604() As String
            Get
                Return ResourceManager.GetString("P604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6040() As String
            Get
                Return ResourceManager.GetString("P6040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6041() As String
            Get
                Return ResourceManager.GetString("P6041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6042() As String
            Get
                Return ResourceManager.GetString("P6042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6043() As String
            Get
                Return ResourceManager.GetString("P6043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6044() As String
            Get
                Return ResourceManager.GetString("P6044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6045() As String
            Get
                Return ResourceManager.GetString("P6045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6046() As String
            Get
                Return ResourceManager.GetString("P6046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6047() As String
            Get
                Return ResourceManager.GetString("P6047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6048() As String
            Get
                Return ResourceManager.GetString("P6048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6049() As String
            Get
                Return ResourceManager.GetString("P6049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P605() As String
            Get
                Return ResourceManager.GetString("P605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6050() As String
            Get
                Return ResourceManager.GetString("P6050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6051() As String
            Get
                Return ResourceManager.GetString("P6051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6052() As String
            Get
                Return ResourceManager.GetString("P6052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6053() As String
            Get
                Return ResourceManager.GetString("P6053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6054() As String
            Get
                Return ResourceManager.GetString("P6054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6055() As String
            Get
                Return ResourceManager.GetString("P6055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6056() As String
            Get
                Return ResourceManager.GetString("P6056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6057() As String
            Get
                Return ResourceManager.GetString("P6057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6058() As String
            Get
                Return ResourceManager.GetString("P6058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6059() As String
            Get
                Return ResourceManager.GetString("P6059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P606() As String
            Get
                Return ResourceManager.GetString("P606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6060() As String
            Get
                Return ResourceManager.GetString("P6060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6061() As String
            Get
                Return ResourceManager.GetString("P6061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6062() As String
            Get
                Return ResourceManager.GetString("P6062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6063() As String
            Get
                Return ResourceManager.GetString("P6063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6064() As String
            Get
                Return ResourceManager.GetString("P6064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6065() As String
            Get
                Return ResourceManager.GetString("P6065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6066() As String
            Get
                Return ResourceManager.GetString("P6066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6067() As String
            Get
                Return ResourceManager.GetString("P6067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6068() As String
            Get
                Return ResourceManager.GetString("P6068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6069() As String
            Get
                Return ResourceManager.GetString("P6069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P607() As String
            Get
                Return ResourceManager.GetString("P607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6070() As String
            Get
                Return ResourceManager.GetString("P6070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6071() As String
            Get
                Return ResourceManager.GetString("P6071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6072() As String
            Get
                Return ResourceManager.GetString("P6072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6073() As String
            Get
                Return ResourceManager.GetString("P6073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6074() As String
            Get
                Return ResourceManager.GetString("P6074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6075() As String
            Get
                Return ResourceManager.GetString("P6075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6076() As String
            Get
                Return ResourceManager.GetString("P6076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6077() As String
            Get
                Return ResourceManager.GetString("P6077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6078() As String
            Get
                Return ResourceManager.GetString("P6078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6079() As String
            Get
                Return ResourceManager.GetString("P6079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P608() As String
            Get
                Return ResourceManager.GetString("P608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6080() As String
            Get
                Return ResourceManager.GetString("P6080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6081() As String
            Get
                Return ResourceManager.GetString("P6081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6082() As String
            Get
                Return ResourceManager.GetString("P6082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6083() As String
            Get
                Return ResourceManager.GetString("P6083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6084() As String
            Get
                Return ResourceManager.GetString("P6084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6085() As String
            Get
                Return ResourceManager.GetString("P6085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6086() As String
            Get
                Return ResourceManager.GetString("P6086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6087() As String
            Get
                Return ResourceManager.GetString("P6087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6088() As String
            Get
                Return ResourceManager.GetString("P6088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6089() As String
            Get
                Return ResourceManager.GetString("P6089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P609() As String
            Get
                Return ResourceManager.GetString("P609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6090() As String
            Get
                Return ResourceManager.GetString("P6090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6091() As String
            Get
                Return ResourceManager.GetString("P6091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6092() As String
            Get
                Return ResourceManager.GetString("P6092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6093() As String
            Get
                Return ResourceManager.GetString("P6093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6094() As String
            Get
                Return ResourceManager.GetString("P6094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6095() As String
            Get
                Return ResourceManager.GetString("P6095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6096() As String
            Get
                Return ResourceManager.GetString("P6096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6097() As String
            Get
                Return ResourceManager.GetString("P6097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6098() As String
            Get
                Return ResourceManager.GetString("P6098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6099() As String
            Get
                Return ResourceManager.GetString("P6099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P61() As String
            Get
                Return ResourceManager.GetString("P61", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P610() As String
            Get
                Return ResourceManager.GetString("P610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6100() As String
            Get
                Return ResourceManager.GetString("P6100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6101() As String
            Get
                Return ResourceManager.GetString("P6101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6102() As String
            Get
                Return ResourceManager.GetString("P6102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6103() As String
            Get
                Return ResourceManager.GetString("P6103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6104() As String
            Get
                Return ResourceManager.GetString("P6104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6105() As String
            Get
                Return ResourceManager.GetString("P6105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6106() As String
            Get
                Return ResourceManager.GetString("P6106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6107() As String
            Get
                Return ResourceManager.GetString("P6107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6108() As String
            Get
                Return ResourceManager.GetString("P6108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6109() As String
            Get
                Return ResourceManager.GetString("P6109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P611() As String
            Get
                Return ResourceManager.GetString("P611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6110() As String
            Get
                Return ResourceManager.GetString("P6110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6111() As String
            Get
                Return ResourceManager.GetString("P6111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6112() As String
            Get
                Return ResourceManager.GetString("P6112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6113() As String
            Get
                Return ResourceManager.GetString("P6113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6114() As String
            Get
                Return ResourceManager.GetString("P6114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6115() As String
            Get
                Return ResourceManager.GetString("P6115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6116() As String
            Get
                Return ResourceManager.GetString("P6116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6117() As String
            Get
                Return ResourceManager.GetString("P6117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6118() As String
            Get
                Return ResourceManager.GetString("P6118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6119() As String
            Get
                Return ResourceManager.GetString("P6119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P612() As String
            Get
                Return ResourceManager.GetString("P612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6120() As String
            Get
                Return ResourceManager.GetString("P6120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6121() As String
            Get
                Return ResourceManager.GetString("P6121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6122() As String
            Get
                Return ResourceManager.GetString("P6122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6123() As String
            Get
                Return ResourceManager.GetString("P6123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6124() As String
            Get
                Return ResourceManager.GetString("P6124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6125() As String
            Get
                Return ResourceManager.GetString("P6125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6126() As String
            Get
                Return ResourceManager.GetString("P6126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6127() As String
            Get
                Return ResourceManager.GetString("P6127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6128() As String
            Get
                Return ResourceManager.GetString("P6128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6129() As String
            Get
                Return ResourceManager.GetString("P6129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P613() As String
            Get
                Return ResourceManager.GetString("P613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6130() As String
            Get
                Return ResourceManager.GetString("P6130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6131() As String
            Get
                Return ResourceManager.GetString("P6131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6132() As String
            Get
                Return ResourceManager.GetString("P6132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6133() As String
            Get
                Return ResourceManager.GetString("P6133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6134() As String
            Get
                Return ResourceManager.GetString("P6134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6135() As String
            Get
                Return ResourceManager.GetString("P6135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6136() As String
            Get
                Return ResourceManager.GetString("P6136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6137() As String
            Get
                Return ResourceManager.GetString("P6137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6138() As String
            Get
                Return ResourceManager.GetString("P6138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6139() As String
            Get
                Return ResourceManager.GetString("P6139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P614() As String
            Get
                Return ResourceManager.GetString("P614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6140() As String
            Get
                Return ResourceManager.GetString("P6140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6141() As String
            Get
                Return ResourceManager.GetString("P6141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6142() As String
            Get
                Return ResourceManager.GetString("P6142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6143() As String
            Get
                Return ResourceManager.GetString("P6143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6144() As String
            Get
                Return ResourceManager.GetString("P6144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6145() As String
            Get
                Return ResourceManager.GetString("P6145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6146() As String
            Get
                Return ResourceManager.GetString("P6146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6147() As String
            Get
                Return ResourceManager.GetString("P6147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6148() As String
            Get
                Return ResourceManager.GetString("P6148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6149() As String
            Get
                Return ResourceManager.GetString("P6149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P615() As String
            Get
                Return ResourceManager.GetString("P615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6150() As String
            Get
                Return ResourceManager.GetString("P6150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6151() As String
            Get
                Return ResourceManager.GetString("P6151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6152() As String
            Get
                Return ResourceManager.GetString("P6152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6153() As String
            Get
                Return ResourceManager.GetString("P6153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6154() As String
            Get
                Return ResourceManager.GetString("P6154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6155() As String
            Get
                Return ResourceManager.GetString("P6155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6156() As String
            Get
                Return ResourceManager.GetString("P6156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6157() As String
            Get
                Return ResourceManager.GetString("P6157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6158() As String
            Get
                Return ResourceManager.GetString("P6158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6159() As String
            Get
                Return ResourceManager.GetString("P6159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P616() As String
            Get
                Return ResourceManager.GetString("P616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6160() As String
            Get
                Return ResourceManager.GetString("P6160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6161() As String
            Get
                Return ResourceManager.GetString("P6161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6162() As String
            Get
                Return ResourceManager.GetString("P6162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6163() As String
            Get
                Return ResourceManager.GetString("P6163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6164() As String
            Get
                Return ResourceManager.GetString("P6164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6165() As String
            Get
                Return ResourceManager.GetString("P6165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6166() As String
            Get
                Return ResourceManager.GetString("P6166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6167() As String
            Get
                Return ResourceManager.GetString("P6167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6168() As String
            Get
                Return ResourceManager.GetString("P6168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6169() As String
            Get
                Return ResourceManager.GetString("P6169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P617() As String
            Get
                Return ResourceManager.GetString("P617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6170() As String
            Get
                Return ResourceManager.GetString("P6170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6171() As String
            Get
                Return ResourceManager.GetString("P6171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6172() As String
            Get
                Return ResourceManager.GetString("P6172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6173() As String
            Get
                Return ResourceManager.GetString("P6173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6174() As String
            Get
                Return ResourceManager.GetString("P6174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6175() As String
            Get
                Return ResourceManager.GetString("P6175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6176() As String
            Get
                Return ResourceManager.GetString("P6176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6177() As String
            Get
                Return ResourceManager.GetString("P6177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6178() As String
            Get
                Return ResourceManager.GetString("P6178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6179() As String
            Get
                Return ResourceManager.GetString("P6179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P618() As String
            Get
                Return ResourceManager.GetString("P618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6180() As String
            Get
                Return ResourceManager.GetString("P6180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6181() As String
            Get
                Return ResourceManager.GetString("P6181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6182() As String
            Get
                Return ResourceManager.GetString("P6182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6183() As String
            Get
                Return ResourceManager.GetString("P6183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6184() As String
            Get
                Return ResourceManager.GetString("P6184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6185() As String
            Get
                Return ResourceManager.GetString("P6185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6186() As String
            Get
                Return ResourceManager.GetString("P6186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6187() As String
            Get
                Return ResourceManager.GetString("P6187", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
