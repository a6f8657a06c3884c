Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Ingles

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZennoVel.Traducao.Ingles", GetType(Ingles).Assembly)
                    ' The texts are the names, and resource names are unique with case ignored ("Apenas Senha", "Apenas senha").
                    temp.IgnoreCase = True
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property p0() As String
            Get
                Return ResourceManager.GetString("p0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p1() As String
            Get
                Return ResourceManager.GetString("p1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p10() As String
            Get
                Return ResourceManager.GetString("p10", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p100() As String
            Get
                Return ResourceManager.GetString("p100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p101() As String
            Get
                Return ResourceManager.GetString("p101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p102() As String
            Get
                Return ResourceManager.GetString("p102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p103() As String
            Get
                Return ResourceManager.GetString("p103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p104() As String
            Get
                Return ResourceManager.GetString("p104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p106() As String
            Get
                Return ResourceManager.GetString("p106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p107() As String
            Get
                Return ResourceManager.GetString("p107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p108() As String
            Get
                Return ResourceManager.GetString("p108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p109() As String
            Get
                Return ResourceManager.GetString("p109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p11() As String
            Get
                Return ResourceManager.GetString("p11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p110() As String
            Get
                Return ResourceManager.GetString("p110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p111() As String
            Get
                Return ResourceManager.GetString("p111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p112() As String
            Get
                Return ResourceManager.GetString("p112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p113() As String
            Get
                Return ResourceManager.GetString("p113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p114() As String
            Get
                Return ResourceManager.GetString("p114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p115() As String
            Get
                Return ResourceManager.GetString("p115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p116() As String
            Get
                Return ResourceManager.GetString("p116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p117() As String
            Get
                Return ResourceManager.GetString("p117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p118() As String
            Get
                Return ResourceManager.GetString("p118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p119() As String
            Get
                Return ResourceManager.GetString("p119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p12() As String
            Get
                Return ResourceManager.GetString("p12", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p120() As String
            Get
                Return ResourceManager.GetString("p120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p121() As String
            Get
                Return ResourceManager.GetString("p121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p122() As String
            Get
                Return ResourceManager.GetString("p122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p123() As String
            Get
                Return ResourceManager.GetString("p123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p124() As String
            Get
                Return ResourceManager.GetString("p124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p125() As String
            Get
                Return ResourceManager.GetString("p125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p126() As String
            Get
                Return ResourceManager.GetString("p126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p127() As String
            Get
                Return ResourceManager.GetString("p127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p128() As String
            Get
                Return ResourceManager.GetString("p128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p129() As String
            Get
                Return ResourceManager.GetString("p129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p13() As String
            Get
                Return ResourceManager.GetString("p13", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p130() As String
            Get
                Return ResourceManager.GetString("p130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p131() As String
            Get
                Return ResourceManager.GetString("p131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p132() As String
            Get
                Return ResourceManager.GetString("p132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p133() As String
            Get
                Return ResourceManager.GetString("p133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p134() As String
            Get
                Return ResourceManager.GetString("p134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p135() As String
            Get
                Return ResourceManager.GetString("p135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p136() As String
            Get
                Return ResourceManager.GetString("p136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p137() As String
            Get
                Return ResourceManager.GetString("p137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p138() As String
            Get
                Return ResourceManager.GetString("p138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p139() As String
            Get
                Return ResourceManager.GetString("p139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p14() As String
            Get
                Return ResourceManager.GetString("p14", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p140() As String
            Get
                Return ResourceManager.GetString("p140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p141() As String
            Get
                Return ResourceManager.GetString("p141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p142() As String
            Get
                Return ResourceManager.GetString("p142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p143() As String
            Get
                Return ResourceManager.GetString("p143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p144() As String
            Get
                Return ResourceManager.GetString("p144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p145() As String
            Get
                Return ResourceManager.GetString("p145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p146() As String
            Get
                Return ResourceManager.GetString("p146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p147() As String
            Get
                Return ResourceManager.GetString("p147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p148() As String
            Get
                Return ResourceManager.GetString("p148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p149() As String
            Get
                Return ResourceManager.GetString("p149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p15() As String
            Get
                Return ResourceManager.GetString("p15", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p150() As String
            Get
                Return ResourceManager.GetString("p150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p151() As String
            Get
                Return ResourceManager.GetString("p151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p152() As String
            Get
                Return ResourceManager.GetString("p152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p153() As String
            Get
                Return ResourceManager.GetString("p153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p154() As String
            Get
                Return ResourceManager.GetString("p154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p155() As String
            Get
                Return ResourceManager.GetString("p155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p156() As String
            Get
                Return ResourceManager.GetString("p156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p157() As String
            Get
                Return ResourceManager.GetString("p157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p158() As String
            Get
                Return ResourceManager.GetString("p158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p159() As String
            Get
                Return ResourceManager.GetString("p159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p16() As String
            Get
                Return ResourceManager.GetString("p16", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p160() As String
            Get
                Return ResourceManager.GetString("p160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p161() As String
            Get
                Return ResourceManager.GetString("p161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p162() As String
            Get
                Return ResourceManager.GetString("p162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p163() As String
            Get
                Return ResourceManager.GetString("p163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p164() As String
            Get
                Return ResourceManager.GetString("p164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p165() As String
            Get
                Return ResourceManager.GetString("p165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p166() As String
            Get
                Return ResourceManager.GetString("p166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p167() As String
            Get
                Return ResourceManager.GetString("p167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p168() As String
            Get
                Return ResourceManager.GetString("p168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p169() As String
            Get
                Return ResourceManager.GetString("p169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p17() As String
            Get
                Return ResourceManager.GetString("p17", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p170() As String
            Get
                Return ResourceManager.GetString("p170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p171() As String
            Get
                Return ResourceManager.GetString("p171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p172() As String
            Get
                Return ResourceManager.GetString("p172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p173() As String
            Get
                Return ResourceManager.GetString("p173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p174() As String
            Get
                Return ResourceManager.GetString("p174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p175() As String
            Get
                Return ResourceManager.GetString("p175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p176() As String
            Get
                Return ResourceManager.GetString("p176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p177() As String
            Get
                Return ResourceManager.GetString("p177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p178() As String
            Get
                Return ResourceManager.GetString("p178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p179() As String
            Get
                Return ResourceManager.GetString("p179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p18() As String
            Get
                Return ResourceManager.GetString("p18", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p180() As String
            Get
                Return ResourceManager.GetString("p180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p181() As String
            Get
                Return ResourceManager.GetString("p181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p182() As String
            Get
                Return ResourceManager.GetString("p182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p183() As String
            Get
                Return ResourceManager.GetString("p183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p184() As String
            Get
                Return ResourceManager.GetString("p184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p185() As String
            Get
                Return ResourceManager.GetString("p185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p186() As String
            Get
                Return ResourceManager.GetString("p186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p187() As String
            Get
                Return ResourceManager.GetString("p187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p188() As String
            Get
                Return ResourceManager.GetString("p188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p189() As String
            Get
                Return ResourceManager.GetString("p189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p19() As String
            Get
                Return ResourceManager.GetString("p19", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p190() As String
            Get
                Return ResourceManager.GetString("p190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p191() As String
            Get
                Return ResourceManager.GetString("p191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p192() As String
            Get
                Return ResourceManager.GetString("p192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p193() As String
            Get
                Return ResourceManager.GetString("p193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p194() As String
            Get
                Return ResourceManager.GetString("p194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p195() As String
            Get
                Return ResourceManager.GetString("p195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p196() As String
            Get
                Return ResourceManager.GetString("p196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p197() As String
            Get
                Return ResourceManager.GetString("p197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p198() As String
            Get
                Return ResourceManager.GetString("p198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p199() As String
            Get
                Return ResourceManager.GetString("p199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p2() As String
            Get
                Return ResourceManager.GetString("p2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p20() As String
            Get
                Return ResourceManager.GetString("p20", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p200() As String
            Get
                Return ResourceManager.GetString("p200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p201() As String
            Get
                Return ResourceManager.GetString("p201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p202() As String
            Get
                Return ResourceManager.GetString("p202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p203() As String
            Get
                Return ResourceManager.GetString("p203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p204() As String
            Get
                Return ResourceManager.GetString("p204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p205() As String
            Get
                Return ResourceManager.GetString("p205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p206() As String
            Get
                Return ResourceManager.GetString("p206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p207() As String
            Get
                Return ResourceManager.GetString("p207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p208() As String
            Get
                Return ResourceManager.GetString("p208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p209() As String
            Get
                Return ResourceManager.GetString("p209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p21() As String
            Get
                Return ResourceManager.GetString("p21", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p210() As String
            Get
                Return ResourceManager.GetString("p210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p211() As String
            Get
                Return ResourceManager.GetString("p211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p212() As String
            Get
                Return ResourceManager.GetString("p212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p213() As String
            Get
                Return ResourceManager.GetString("p213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p214() As String
            Get
                Return ResourceManager.GetString("p214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p215() As String
            Get
                Return ResourceManager.GetString("p215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p216() As String
            Get
                Return ResourceManager.GetString("p216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p217() As String
            Get
                Return ResourceManager.GetString("p217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p218() As String
            Get
                Return ResourceManager.GetString("p218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p219() As String
            Get
                Return ResourceManager.GetString("p219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p22() As String
            Get
                Return ResourceManager.GetString("p22", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p220() As String
            Get
                Return ResourceManager.GetString("p220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p221() As String
            Get
                Return ResourceManager.GetString("p221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p222() As String
            Get
                Return ResourceManager.GetString("p222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p223() As String
            Get
                Return ResourceManager.GetString("p223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p224() As String
            Get
                Return ResourceManager.GetString("p224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p225() As String
            Get
                Return ResourceManager.GetString("p225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p226() As String
            Get
                Return ResourceManager.GetString("p226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p227() As String
            Get
                Return ResourceManager.GetString("p227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p228() As String
            Get
                Return ResourceManager.GetString("p228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p229() As String
            Get
                Return ResourceManager.GetString("p229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p23() As String
            Get
                Return ResourceManager.GetString("p23", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p230() As String
            Get
                Return ResourceManager.GetString("p230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p231() As String
            Get
                Return ResourceManager.GetString("p231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p232() As String
            Get
                Return ResourceManager.GetString("p232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p233() As String
            Get
                Return ResourceManager.GetString("p233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p234() As String
            Get
                Return ResourceManager.GetString("p234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p235() As String
            Get
                Return ResourceManager.GetString("p235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p236() As String
            Get
                Return ResourceManager.GetString("p236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p237() As String
            Get
                Return ResourceManager.GetString("p237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p238() As String
            Get
                Return ResourceManager.GetString("p238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p239() As String
            Get
                Return ResourceManager.GetString("p239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p24() As String
            Get
                Return ResourceManager.GetString("p24", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p240() As String
            Get
                Return ResourceManager.GetString("p240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p241() As String
            Get
                Return ResourceManager.GetString("p241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p242() As String
            Get
                Return ResourceManager.GetString("p242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p243() As String
            Get
                Return ResourceManager.GetString("p243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p244() As String
            Get
                Return ResourceManager.GetString("p244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p245() As String
            Get
                Return ResourceManager.GetString("p245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p246() As String
            Get
                Return ResourceManager.GetString("p246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p247() As String
            Get
                Return ResourceManager.GetString("p247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p248() As String
            Get
                Return ResourceManager.GetString("p248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p249() As String
            Get
                Return ResourceManager.GetString("p249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p25() As String
            Get
                Return ResourceManager.GetString("p25", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p250() As String
            Get
                Return ResourceManager.GetString("p250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p251() As String
            Get
                Return ResourceManager.GetString("p251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p252() As String
            Get
                Return ResourceManager.GetString("p252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p253() As String
            Get
                Return ResourceManager.GetString("p253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p254() As String
            Get
                Return ResourceManager.GetString("p254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p255() As String
            Get
                Return ResourceManager.GetString("p255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p256() As String
            Get
                Return ResourceManager.GetString("p256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p257() As String
            Get
                Return ResourceManager.GetString("p257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p258() As String
            Get
                Return ResourceManager.GetString("p258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p259() As String
            Get
                Return ResourceManager.GetString("p259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p26() As String
            Get
                Return ResourceManager.GetString("p26", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p260() As String
            Get
                Return ResourceManager.GetString("p260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p261() As String
            Get
                Return ResourceManager.GetString("p261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p262() As String
            Get
                Return ResourceManager.GetString("p262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p263() As String
            Get
                Return ResourceManager.GetString("p263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p264() As String
            Get
                Return ResourceManager.GetString("p264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p265() As String
            Get
                Return ResourceManager.GetString("p265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p266() As String
            Get
                Return ResourceManager.GetString("p266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p267() As String
            Get
                Return ResourceManager.GetString("p267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p268() As String
            Get
                Return ResourceManager.GetString("p268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p269() As String
            Get
                Return ResourceManager.GetString("p269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p27() As String
            Get
                Return ResourceManager.GetString("p27", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p270() As String
            Get
                Return ResourceManager.GetString("p270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p271() As String
            Get
                Return ResourceManager.GetString("p271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p272() As String
            Get
                Return ResourceManager.GetString("p272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p273() As String
            Get
                Return ResourceManager.GetString("p273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p274() As String
            Get
                Return ResourceManager.GetString("p274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p275() As String
            Get
                Return ResourceManager.GetString("p275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p276() As String
            Get
                Return ResourceManager.GetString("p276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p277() As String
            Get
                Return ResourceManager.GetString("p277", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p278() As String
            Get
                Return ResourceManager.GetString("p278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p279() As String
            Get
                Return ResourceManager.GetString("p279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p28() As String
            Get
                Return ResourceManager.GetString("p28", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p280() As String
            Get
                Return ResourceManager.GetString("p280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p281() As String
            Get
                Return ResourceManager.GetString("p281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p282() As String
            Get
                Return ResourceManager.GetString("p282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p283() As String
            Get
                Return ResourceManager.GetString("p283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p284() As String
            Get
                Return ResourceManager.GetString("p284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p285() As String
            Get
                Return ResourceManager.GetString("p285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p286() As String
            Get
                Return ResourceManager.GetString("p286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p287() As String
            Get
                Return ResourceManager.GetString("p287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p288() As String
            Get
                Return ResourceManager.GetString("p288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p289() As String
            Get
                Return ResourceManager.GetString("p289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p29() As String
            Get
                Return ResourceManager.GetString("p29", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p290() As String
            Get
                Return ResourceManager.GetString("p290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p291() As String
            Get
                Return ResourceManager.GetString("p291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p292() As String
            Get
                Return ResourceManager.GetString("p292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p293() As String
            Get
                Return ResourceManager.GetString("p293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p294() As String
            Get
                Return ResourceManager.GetString("p294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p295() As String
            Get
                Return ResourceManager.GetString("p295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p296() As String
            Get
                Return ResourceManager.GetString("p296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p297() As String
            Get
                Return ResourceManager.GetString("p297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p298() As String
            Get
                Return ResourceManager.GetString("p298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p299() As String
            Get
                Return ResourceManager.GetString("p299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p3() As String
            Get
                Return ResourceManager.GetString("p3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p30() As String
            Get
                Return ResourceManager.GetString("p30", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p300() As String
            Get
                Return ResourceManager.GetString("p300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p301() As String
            Get
                Return ResourceManager.GetString("p301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p302() As String
            Get
                Return ResourceManager.GetString("p302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p303() As String
            Get
                Return ResourceManager.GetString("p303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p304() As String
            Get
                Return ResourceManager.GetString("p304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p305() As String
            Get
                Return ResourceManager.GetString("p305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p306() As String
            Get
                Return ResourceManager.GetString("p306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p307() As String
            Get
                Return ResourceManager.GetString("p307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p308() As String
            Get
                Return ResourceManager.GetString("p308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p309() As String
            Get
                Return ResourceManager.GetString("p309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p31() As String
            Get
                Return ResourceManager.GetString("p31", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p310() As String
            Get
                Return ResourceManager.GetString("p310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p311() As String
            Get
                Return ResourceManager.GetString("p311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p312() As String
            Get
                Return ResourceManager.GetString("p312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p313() As String
            Get
                Return ResourceManager.GetString("p313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p314() As String
            Get
                Return ResourceManager.GetString("p314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p315() As String
            Get
                Return ResourceManager.GetString("p315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p316() As String
            Get
                Return ResourceManager.GetString("p316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p317() As String
            Get
                Return ResourceManager.GetString("p317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p318() As String
            Get
                Return ResourceManager.GetString("p318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p319() As String
            Get
                Return ResourceManager.GetString("p319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p32() As String
            Get
                Return ResourceManager.GetString("p32", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p320() As String
            Get
                Return ResourceManager.GetString("p320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p321() As String
            Get
                Return ResourceManager.GetString("p321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p322() As String
            Get
                Return ResourceManager.GetString("p322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p323() As String
            Get
                Return ResourceManager.GetString("p323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p324() As String
            Get
                Return ResourceManager.GetString("p324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p325() As String
            Get
                Return ResourceManager.GetString("p325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p326() As String
            Get
                Return ResourceManager.GetString("p326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p327() As String
            Get
                Return ResourceManager.GetString("p327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p328() As String
            Get
                Return ResourceManager.GetString("p328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p329() As String
            Get
                Return ResourceManager.GetString("p329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p33() As String
            Get
                Return ResourceManager.GetString("p33", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p330() As String
            Get
                Return ResourceManager.GetString("p330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p331() As String
            Get
                Return ResourceManager.GetString("p331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p332() As String
            Get
                Return ResourceManager.GetString("p332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p333() As String
            Get
                Return ResourceManager.GetString("p333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p334() As String
            Get
                Return ResourceManager.GetString("p334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p335() As String
            Get
                Return ResourceManager.GetString("p335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p336() As String
            Get
                Return ResourceManager.GetString("p336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p337() As String
            Get
                Return ResourceManager.GetString("p337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p338() As String
            Get
                Return ResourceManager.GetString("p338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p339() As String
            Get
                Return ResourceManager.GetString("p339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p34() As String
            Get
                Return ResourceManager.GetString("p34", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p340() As String
            Get
                Return ResourceManager.GetString("p340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p341() As String
            Get
                Return ResourceManager.GetString("p341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p342() As String
            Get
                Return ResourceManager.GetString("p342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p343() As String
            Get
                Return ResourceManager.GetString("p343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p344() As String
            Get
                Return ResourceManager.GetString("p344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p345() As String
            Get
                Return ResourceManager.GetString("p345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p346() As String
            Get
                Return ResourceManager.GetString("p346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p347() As String
            Get
                Return ResourceManager.GetString("p347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p348() As String
            Get
                Return ResourceManager.GetString("p348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p349() As String
            Get
                Return ResourceManager.GetString("p349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p35() As String
            Get
                Return ResourceManager.GetString("p35", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p350() As String
            Get
                Return ResourceManager.GetString("p350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p351() As String
            Get
                Return ResourceManager.GetString("p351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p352() As String
            Get
                Return ResourceManager.GetString("p352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p353() As String
            Get
                Return ResourceManager.GetString("p353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p354() As String
            Get
                Return ResourceManager.GetString("p354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p355() As String
            Get
                Return ResourceManager.GetString("p355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p356() As String
            Get
                Return ResourceManager.GetString("p356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p357() As String
            Get
                Return ResourceManager.GetString("p357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p358() As String
            Get
                Return ResourceManager.GetString("p358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p359() As String
            Get
                Return ResourceManager.GetString("p359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p36() As String
            Get
                Return ResourceManager.GetString("p36", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p360() As String
            Get
                Return ResourceManager.GetString("p360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p361() As String
            Get
                Return ResourceManager.GetString("p361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p362() As String
            Get
                Return ResourceManager.GetString("p362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p363() As String
            Get
                Return ResourceManager.GetString("p363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p364() As String
            Get
                Return ResourceManager.GetString("p364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p365() As String
            Get
                Return ResourceManager.GetString("p365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p366() As String
            Get
                Return ResourceManager.GetString("p366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p367() As String
            Get
                Return ResourceManager.GetString("p367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p368() As String
            Get
                Return ResourceManager.GetString("p368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p369() As String
            Get
                Return ResourceManager.GetString("p369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p37() As String
            Get
                Return ResourceManager.GetString("p37", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p370() As String
            Get
                Return ResourceManager.GetString("p370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p371() As String
            Get
                Return ResourceManager.GetString("p371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p372() As String
            Get
                Return ResourceManager.GetString("p372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p373() As String
            Get
                Return ResourceManager.GetString("p373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p374() As String
            Get
                Return ResourceManager.GetString("p374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p375() As String
            Get
                Return ResourceManager.GetString("p375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p376() As String
            Get
                Return ResourceManager.GetString("p376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p377() As String
            Get
                Return ResourceManager.GetString("p377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p378() As String
            Get
                Return ResourceManager.GetString("p378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p379() As String
            Get
                Return ResourceManager.GetString("p379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p38() As String
            Get
                Return ResourceManager.GetString("p38", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p380() As String
            Get
                Return ResourceManager.GetString("p380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p381() As String
            Get
                Return ResourceManager.GetString("p381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p382() As String
            Get
                Return ResourceManager.GetString("p382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p383() As String
            Get
                Return ResourceManager.GetString("p383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p384() As String
            Get
                Return ResourceManager.GetString("p384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p385() As String
            Get
                Return ResourceManager.GetString("p385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p386() As String
            Get
                Return ResourceManager.GetString("p386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p387() As String
            Get
                Return ResourceManager.GetString("p387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p388() As String
            Get
                Return ResourceManager.GetString("p388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p389() As String
            Get
                Return ResourceManager.GetString("p389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p39() As String
            Get
                Return ResourceManager.GetString("p39", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p390() As String
            Get
                Return ResourceManager.GetString("p390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p391() As String
            Get
                Return ResourceManager.GetString("p391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p392() As String
            Get
                Return ResourceManager.GetString("p392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p393() As String
            Get
                Return ResourceManager.GetString("p393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p394() As String
            Get
                Return ResourceManager.GetString("p394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p395() As String
            Get
                Return ResourceManager.GetString("p395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p396() As String
            Get
                Return ResourceManager.GetString("p396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p397() As String
            Get
                Return ResourceManager.GetString("p397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p398() As String
            Get
                Return ResourceManager.GetString("p398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p399() As String
            Get
                Return ResourceManager.GetString("p399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p4() As String
            Get
                Return ResourceManager.GetString("p4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p40() As String
            Get
                Return ResourceManager.GetString("p40", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p400() As String
            Get
                Return ResourceManager.GetString("p400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p401() As String
            Get
                Return ResourceManager.GetString("p401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p402() As String
            Get
                Return ResourceManager.GetString("p402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p403() As String
            Get
                Return ResourceManager.GetString("p403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p404() As String
            Get
                Return ResourceManager.GetString("p404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p405() As String
            Get
                Return ResourceManager.GetString("p405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p406() As String
            Get
                Return ResourceManager.GetString("p406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p407() As String
            Get
                Return ResourceManager.GetString("p407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p408() As String
            Get
                Return ResourceManager.GetString("p408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p409() As String
            Get
                Return ResourceManager.GetString("p409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p41() As String
            Get
                Return ResourceManager.GetString("p41", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p410() As String
            Get
                Return ResourceManager.GetString("p410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p411() As String
            Get
                Return ResourceManager.GetString("p411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p412() As String
            Get
                Return ResourceManager.GetString("p412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p413() As String
            Get
                Return ResourceManager.GetString("p413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p414() As String
            Get
                Return ResourceManager.GetString("p414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p415() As String
            Get
                Return ResourceManager.GetString("p415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p416() As String
            Get
                Return ResourceManager.GetString("p416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p417() As String
            Get
                Return ResourceManager.GetString("p417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p418() As String
            Get
                Return ResourceManager.GetString("p418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p419() As String
            Get
                Return ResourceManager.GetString("p419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p42() As String
            Get
                Return ResourceManager.GetString("p42", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p420() As String
            Get
                Return ResourceManager.GetString("p420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p421() As String
            Get
                Return ResourceManager.GetString("p421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p422() As String
            Get
                Return ResourceManager.GetString("p422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p423() As String
            Get
                Return ResourceManager.GetString("p423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p424() As String
            Get
                Return ResourceManager.GetString("p424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p425() As String
            Get
                Return ResourceManager.GetString("p425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p426() As String
            Get
                Return ResourceManager.GetString("p426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p427() As String
            Get
                Return ResourceManager.GetString("p427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p428() As String
            Get
                Return ResourceManager.GetString("p428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p429() As String
            Get
                Return ResourceManager.GetString("p429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p43() As String
            Get
                Return ResourceManager.GetString("p43", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p430() As String
            Get
                Return ResourceManager.GetString("p430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p431() As String
            Get
                Return ResourceManager.GetString("p431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p432() As String
            Get
                Return ResourceManager.GetString("p432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p433() As String
            Get
                Return ResourceManager.GetString("p433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p434() As String
            Get
                Return ResourceManager.GetString("p434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p435() As String
            Get
                Return ResourceManager.GetString("p435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p436() As String
            Get
                Return ResourceManager.GetString("p436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p437() As String
            Get
                Return ResourceManager.GetString("p437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p438() As String
            Get
                Return ResourceManager.GetString("p438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p439() As String
            Get
                Return ResourceManager.GetString("p439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p44() As String
            Get
                Return ResourceManager.GetString("p44", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p440() As String
            Get
                Return ResourceManager.GetString("p440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p441() As String
            Get
                Return ResourceManager.GetString("p441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p442() As String
            Get
                Return ResourceManager.GetString("p442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p443() As String
            Get
                Return ResourceManager.GetString("p443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p444() As String
            Get
                Return ResourceManager.GetString("p444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p445() As String
            Get
                Return ResourceManager.GetString("p445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p446() As String
            Get
                Return ResourceManager.GetString("p446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p447() As String
            Get
                Return ResourceManager.GetString("p447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p448() As String
            Get
                Return ResourceManager.GetString("p448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p449() As String
            Get
                Return ResourceManager.GetString("p449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p45() As String
            Get
                Return ResourceManager.GetString("p45", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p450() As String
            Get
                Return ResourceManager.GetString("p450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p451() As String
            Get
                Return ResourceManager.GetString("p451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p452() As String
            Get
                Return ResourceManager.GetString("p452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p453() As String
            Get
                Return ResourceManager.GetString("p453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p454() As String
            Get
                Return ResourceManager.GetString("p454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p455() As String
            Get
                Return ResourceManager.GetString("p455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p456() As String
            Get
                Return ResourceManager.GetString("p456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p457() As String
            Get
                Return ResourceManager.GetString("p457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p458() As String
            Get
                Return ResourceManager.GetString("p458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p459() As String
            Get
                Return ResourceManager.GetString("p459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p46() As String
            Get
                Return ResourceManager.GetString("p46", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p460() As String
            Get
                Return ResourceManager.GetString("p460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p461() As String
            Get
                Return ResourceManager.GetString("p461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p462() As String
            Get
                Return ResourceManager.GetString("p462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p463() As String
            Get
                Return ResourceManager.GetString("p463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p464() As String
            Get
                Return ResourceManager.GetString("p464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p465() As String
            Get
                Return ResourceManager.GetString("p465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p466() As String
            Get
                Return ResourceManager.GetString("p466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p467() As String
            Get
                Return ResourceManager.GetString("p467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p468() As String
            Get
                Return ResourceManager.GetString("p468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p469() As String
            Get
                Return ResourceManager.GetString("p469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p47() As String
            Get
                Return ResourceManager.GetString("p47", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p470() As String
            Get
                Return ResourceManager.GetString("p470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p471() As String
            Get
                Return ResourceManager.GetString("p471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p472() As String
            Get
                Return ResourceManager.GetString("p472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p473() As String
            Get
                Return ResourceManager.GetString("p473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p474() As String
            Get
                Return ResourceManager.GetString("p474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p475() As String
            Get
                Return ResourceManager.GetString("p475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p476() As String
            Get
                Return ResourceManager.GetString("p476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p477() As String
            Get
                Return ResourceManager.GetString("p477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p478() As String
            Get
                Return ResourceManager.GetString("p478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p479() As String
            Get
                Return ResourceManager.GetString("p479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p48() As String
            Get
                Return ResourceManager.GetString("p48", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p480() As String
            Get
                Return ResourceManager.GetString("p480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p481() As String
            Get
                Return ResourceManager.GetString("p481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p482() As String
            Get
                Return ResourceManager.GetString("p482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p483() As String
            Get
                Return ResourceManager.GetString("p483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p484() As String
            Get
                Return ResourceManager.GetString("p484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p485() As String
            Get
                Return ResourceManager.GetString("p485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p486() As String
            Get
                Return ResourceManager.GetString("p486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p487() As String
            Get
                Return ResourceManager.GetString("p487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p488() As String
            Get
                Return ResourceManager.GetString("p488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p489() As String
            Get
                Return ResourceManager.GetString("p489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p49() As String
            Get
                Return ResourceManager.GetString("p49", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p490() As String
            Get
                Return ResourceManager.GetString("p490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p491() As String
            Get
                Return ResourceManager.GetString("p491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p492() As String
            Get
                Return ResourceManager.GetString("p492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p493() As String
            Get
                Return ResourceManager.GetString("p493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p494() As String
            Get
                Return ResourceManager.GetString("p494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p495() As String
            Get
                Return ResourceManager.GetString("p495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p496() As String
            Get
                Return ResourceManager.GetString("p496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p497() As String
            Get
                Return ResourceManager.GetString("p497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p498() As String
            Get
                Return ResourceManager.GetString("p498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p499() As String
            Get
                Return ResourceManager.GetString("p499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p5() As String
            Get
                Return ResourceManager.GetString("p5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p50() As String
            Get
                Return ResourceManager.GetString("p50", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p500() As String
            Get
                Return ResourceManager.GetString("p500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p501() As String
            Get
                Return ResourceManager.GetString("p501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p502() As String
            Get
                Return ResourceManager.GetString("p502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p503() As String
            Get
                Return ResourceManager.GetString("p503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p504() As String
            Get
                Return ResourceManager.GetString("p504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p505() As String
            Get
                Return ResourceManager.GetString("p505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p506() As String
            Get
                Return ResourceManager.GetString("p506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p507() As String
            Get
                Return ResourceManager.GetString("p507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p508() As String
            Get
                Return ResourceManager.GetString("p508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p509() As String
            Get
                Return ResourceManager.GetString("p509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p51() As String
            Get
                Return ResourceManager.GetString("p51", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p510() As String
            Get
                Return ResourceManager.GetString("p510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p511() As String
            Get
                Return ResourceManager.GetString("p511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p512() As String
            Get
                Return ResourceManager.GetString("p512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p513() As String
            Get
                Return ResourceManager.GetString("p513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p514() As String
            Get
                Return ResourceManager.GetString("p514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p515() As String
            Get
                Return ResourceManager.GetString("p515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p516() As String
            Get
                Return ResourceManager.GetString("p516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p517() As String
            Get
                Return ResourceManager.GetString("p517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p518() As String
            Get
                Return ResourceManager.GetString("p518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p519() As String
            Get
                Return ResourceManager.GetString("p519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p52() As String
            Get
                Return ResourceManager.GetString("p52", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p520() As String
            Get
                Return ResourceManager.GetString("p520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p521() As String
            Get
                Return ResourceManager.GetString("p521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p522() As String
            Get
                Return ResourceManager.GetString("p522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p523() As String
            Get
                Return ResourceManager.GetString("p523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p524() As String
            Get
                Return ResourceManager.GetString("p524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p525() As String
            Get
                Return ResourceManager.GetString("p525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p526() As String
            Get
                Return ResourceManager.GetString("p526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p527() As String
            Get
                Return ResourceManager.GetString("p527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p528() As String
            Get
                Return ResourceManager.GetString("p528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p529() As String
            Get
                Return ResourceManager.GetString("p529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p53() As String
            Get
                Return ResourceManager.GetString("p53", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p530() As String
            Get
                Return ResourceManager.GetString("p530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p531() As String
            Get
                Return ResourceManager.GetString("p531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p532() As String
            Get
                Return ResourceManager.GetString("p532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p533() As String
            Get
                Return ResourceManager.GetString("p533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p534() As String
            Get
                Return ResourceManager.GetString("p534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p535() As String
            Get
                Return ResourceManager.GetString("p535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p536() As String
            Get
                Return ResourceManager.GetString("p536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p537() As String
            Get
                Return ResourceManager.GetString("p537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p538() As String
            Get
                Return ResourceManager.GetString("p538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p539() As String
            Get
                Return ResourceManager.GetString("p539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p54() As String
            Get
                Return ResourceManager.GetString("p54", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p540() As String
            Get
                Return ResourceManager.GetString("p540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p541() As String
            Get
                Return ResourceManager.GetString("p541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p542() As String
            Get
                Return ResourceManager.GetString("p542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p543() As String
            Get
                Return ResourceManager.GetString("p543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p544() As String
            Get
                Return ResourceManager.GetString("p544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p545() As String
            Get
                Return ResourceManager.GetString("p545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p546() As String
            Get
                Return ResourceManager.GetString("p546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p547() As String
            Get
                Return ResourceManager.GetString("p547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p548() As String
            Get
                Return ResourceManager.GetString("p548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p549() As String
            Get
                Return ResourceManager.GetString("p549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p55() As String
            Get
                Return ResourceManager.GetString("p55", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p550() As String
            Get
                Return ResourceManager.GetString("p550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p551() As String
            Get
                Return ResourceManager.GetString("p551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p552() As String
            Get
                Return ResourceManager.GetString("p552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p553() As String
            Get
                Return ResourceManager.GetString("p553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p554() As String
            Get
                Return ResourceManager.GetString("p554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p555() As String
            Get
                Return ResourceManager.GetString("p555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p556() As String
            Get
                Return ResourceManager.GetString("p556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p557() As String
            Get
                Return ResourceManager.GetString("p557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p558() As String
            Get
                Return ResourceManager.GetString("p558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p559() As String
            Get
                Return ResourceManager.GetString("p559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p56() As String
            Get
                Return ResourceManager.GetString("p56", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p560() As String
            Get
                Return ResourceManager.GetString("p560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p561() As String
            Get
                Return ResourceManager.GetString("p561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p562() As String
            Get
                Return ResourceManager.GetString("p562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p563() As String
            Get
                Return ResourceManager.GetString("p563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p564() As String
            Get
                Return ResourceManager.GetString("p564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p565() As String
            Get
                Return ResourceManager.GetString("p565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p566() As String
            Get
                Return ResourceManager.GetString("p566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p567() As String
            Get
                Return ResourceManager.GetString("p567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p568() As String
            Get
                Return ResourceManager.GetString("p568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p569() As String
            Get
                Return ResourceManager.GetString("p569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p57() As String
            Get
                Return ResourceManager.GetString("p57", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p570() As String
            Get
                Return ResourceManager.GetString("p570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p571() As String
            Get
                Return ResourceManager.GetString("p571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p572() As String
            Get
                Return ResourceManager.GetString("p572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p573() As String
            Get
                Return ResourceManager.GetString("p573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p574() As String
            Get
                Return ResourceManager.GetString("p574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p575() As String
            Get
                Return ResourceManager.GetString("p575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p576() As String
            Get
                Return ResourceManager.GetString("p576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p577() As String
            Get
                Return ResourceManager.GetString("p577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p578() As String
            Get
                Return ResourceManager.GetString("p578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p579() As String
            Get
                Return ResourceManager.GetString("p579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p58() As String
            Get
                Return ResourceManager.GetString("p58", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p580() As String
            Get
                Return ResourceManager.GetString("p580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p581() As String
            Get
                Return ResourceManager.GetString("p581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p582() As String
            Get
                Return ResourceManager.GetString("p582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p583() As String
            Get
                Return ResourceManager.GetString("p583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p584() As String
            Get
                Return ResourceManager.GetString("p584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p585() As String
            Get
                Return ResourceManager.GetString("p585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p586() As String
            Get
                Return ResourceManager.GetString("p586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p587() As String
            Get
                Return ResourceManager.GetString("p587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p588() As String
            Get
                Return ResourceManager.GetString("p588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p589() As String
            Get
                Return ResourceManager.GetString("p589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p59() As String
            Get
                Return ResourceManager.GetString("p59", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p590() As String
            Get
                Return ResourceManager.GetString("p590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p591() As String
            Get
                Return ResourceManager.GetString("p591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p592() As String
            Get
                Return ResourceManager.GetString("p592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p593() As String
            Get
                Return ResourceManager.GetString("p593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p594() As String
            Get
                Return ResourceManager.GetString("p594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p595() As String
            Get
                Return ResourceManager.GetString("p595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p596() As String
            Get
                Return ResourceManager.GetString("p596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p597() As String
            Get
                Return ResourceManager.GetString("p597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p598() As String
            Get
                Return ResourceManager.GetString("p598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p599() As String
            Get
                Return ResourceManager.GetString("p599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p6() As String
            Get
                Return ResourceManager.GetString("p6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p60() As String
            Get
                Return ResourceManager.GetString("p60", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p600() As String
            Get
                Return ResourceManager.GetString("p600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p601() As String
            Get
                Return ResourceManager.GetString("p601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p602() As String
            Get
                Return ResourceManager.GetString("p602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p603() As String
            Get
                Return ResourceManager.GetString("p603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p604() As String
            Get
                Return ResourceManager.GetString("p604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p605() As String
            Get
                Return ResourceManager.GetString("p605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p606() As String
            Get
                Return ResourceManager.GetString("p606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p607() As String
            Get
                Return ResourceManager.GetString("p607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p608() As String
            Get
                Return ResourceManager.GetString("p608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p609() As String
            Get
                Return ResourceManager.GetString("p609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p61() As String
            Get
                Return ResourceManager.GetString("p61", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p610() As String
            Get
                Return ResourceManager.GetString("p610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p611() As String
            Get
                Return ResourceManager.GetString("p611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p612() As String
            Get
                Return ResourceManager.GetString("p612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p613() As String
            Get
                Return ResourceManager.GetString("p613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p614() As String
            Get
                Return ResourceManager.GetString("p614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p615() As String
            Get
                Return ResourceManager.GetString("p615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p616() As String
            Get
                Return ResourceManager.GetString("p616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p617() As String
            Get
                Return ResourceManager.GetString("p617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p618() As String
            Get
                Return ResourceManager.GetString("p618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p619() As String
            Get
                Return ResourceManager.GetString("p619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p62() As String
            Get
                Return ResourceManager.GetString("p62", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p620() As String
            Get
                Return ResourceManager.GetString("p620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p621() As String
            Get
                Return ResourceManager.GetString("p621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p622() As String
            Get
                Return ResourceManager.GetString("p622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p623() As String
            Get
                Return ResourceManager.GetString("p623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p624() As String
            Get
                Return ResourceManager.GetString("p624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p625() As String
            Get
                Return ResourceManager.GetString("p625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p626() As String
            Get
                Return ResourceManager.GetString("p626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p627() As String
            Get
                Return ResourceManager.GetString("p627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p628() As String
            Get
                Return ResourceManager.GetString("p628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p629() As String
            Get
                Return ResourceManager.GetString("p629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p63() As String
            Get
                Return ResourceManager.GetString("p63", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p630() As String
            Get
                Return ResourceManager.GetString("p630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p631() As String
            Get
                Return ResourceManager.GetString("p631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p632() As String
            Get
                Return ResourceManager.GetString("p632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p633() As String
            Get
                Return ResourceManager.GetString("p633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p634() As String
            Get
                Return ResourceManager.GetString("p634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p635() As String
            Get
                Return ResourceManager.GetString("p635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p636() As String
            Get
                Return ResourceManager.GetString("p636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p64() As String
            Get
                Return ResourceManager.GetString("p64", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p65() As String
            Get
                Return ResourceManager.GetString("p65", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p66() As String
            Get
                Return ResourceManager.GetString("p66", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p67() As String
            Get
                Return ResourceManager.GetString("p67", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p68() As String
            Get
                Return ResourceManager.GetString("p68", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p69() As String
            Get
                Return ResourceManager.GetString("p69", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p7() As String
            Get
                Return ResourceManager.GetString("p7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p70() As String
            Get
                Return ResourceManager.GetString("p70", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p71() As String
            Get
                Return ResourceManager.GetString("p71", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p72() As String
            Get
                Return ResourceManager.GetString("p72", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p73() As String
            Get
                Return ResourceManager.GetString("p73", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p74() As String
            Get
                Return ResourceManager.GetString("p74", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p75() As String
            Get
                Return ResourceManager.GetString("p75", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p76() As String
            Get
                Return ResourceManager.GetString("p76", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p77() As String
            Get
                Return ResourceManager.GetString("p77", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p78() As String
            Get
                Return ResourceManager.GetString("p78", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p79() As String
            Get
                Return ResourceManager.GetString("p79", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p8() As String
            Get
                Return ResourceManager.GetString("p8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p80() As String
            Get
                Return ResourceManager.GetString("p80", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p81() As String
            Get
                Return ResourceManager.GetString("p81", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p82() As String
            Get
                Return ResourceManager.GetString("p82", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p83() As String
            Get
                Return ResourceManager.GetString("p83", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p84() As String
            Get
                Return ResourceManager.GetString("p84", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p85() As String
            Get
                Return ResourceManager.GetString("p85", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p86() As String
            Get
                Return ResourceManager.GetString("p86", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p87() As String
            Get
                Return ResourceManager.GetString("p87", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p88() As String
            Get
                Return ResourceManager.GetString("p88", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p89() As String
            Get
                Return ResourceManager.GetString("p89", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p9() As String
            Get
                Return ResourceManager.GetString("p9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p90() As String
            Get
                Return ResourceManager.GetString("p90", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p91() As String
            Get
                Return ResourceManager.GetString("p91", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p92() As String
            Get
                Return ResourceManager.GetString("p92", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p93() As String
            Get
                Return ResourceManager.GetString("p93", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p94() As String
            Get
                Return ResourceManager.GetString("p94", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p95() As String
            Get
                Return ResourceManager.GetString("p95", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p96() As String
            Get
                Return ResourceManager.GetString("p96", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p97() As String
            Get
                Return ResourceManager.GetString("p97", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p98() As String
            Get
                Return ResourceManager.GetString("p98", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property p99() As String
            Get
                Return ResourceManager.GetString("p99", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
