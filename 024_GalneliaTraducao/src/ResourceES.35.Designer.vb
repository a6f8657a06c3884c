Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Class ResourceES
        
        Friend Shared ReadOnly Property P6704() As String
            Get
                Return ResourceManager.GetString("P6704", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6705() As String
            Get
                Return ResourceManager.GetString("P6705", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6706() As String
            Get
                Return ResourceManager.GetString("P6706", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6707() As String
            Get
                Return ResourceManager.GetString("P6707", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6708() As String
            Get
                Return ResourceManager.GetString("P6708", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6709() As String
            Get
                Return ResourceManager.GetString("P6709", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P671() As String
            Get
                Return ResourceManager.GetString("P671", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6710() As String
            Get
                Return ResourceManager.GetString("P6710", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6711() As String
            Get
                Return ResourceManager.GetString("P6711", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6712() As String
            Get
                Return ResourceManager.GetString("P6712", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6713() As String
            Get
                Return ResourceManager.GetString("P6713", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6714() As String
            Get
                Return ResourceManager.GetString("P6714", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6715() As String
            Get
                Return ResourceManager.GetString("P6715", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6716() As String
            Get
                Return ResourceManager.GetString("P6716", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6717() As String
            Get
                Return ResourceManager.GetString("P6717", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6718() As String
            Get
                Return ResourceManager.GetString("P6718", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6719() As String
            Get
                Return ResourceManager.GetString("P6719", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P672() As String
            Get
                Return ResourceManager.GetString("P672", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6720() As String
            Get
                Return ResourceManager.GetString("P6720", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6721() As String
            Get
                Return ResourceManager.GetString("P6721", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6722() As String
            Get
                Return ResourceManager.GetString("P6722", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6723() As String
            Get
                Return ResourceManager.GetString("P6723", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6724() As String
            Get
                Return ResourceManager.GetString("P6724", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6725() As String
            Get
                Return ResourceManager.GetString("P6725", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6726() As String
            Get
                Return ResourceManager.GetString("P6726", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6727() As String
            Get
                Return ResourceManager.GetString("P6727", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6728() As String
            Get
                Return ResourceManager.GetString("P6728", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6729() As String
            Get
                Return ResourceManager.GetString("P6729", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P673() As String
            Get
                Return ResourceManager.GetString("P673", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6730() As String
            Get
                Return ResourceManager.GetString("P6730", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6731() As String
            Get
                Return ResourceManager.GetString("P6731", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6732() As String
            Get
                Return ResourceManager.GetString("P6732", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6733() As String
            Get
                Return ResourceManager.GetString("P6733", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6734() As String
            Get
                Return ResourceManager.GetString("P6734", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6735() As String
            Get
                Return ResourceManager.GetString("P6735", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6736() As String
            Get
                Return ResourceManager.GetString("P6736", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6737() As String
            Get
                Return ResourceManager.GetString("P6737", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6738() As String
            Get
                Return ResourceManager.GetString("P6738", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6739() As String
            Get
                Return ResourceManager.GetString("P6739", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P674() As String
            Get
                Return ResourceManager.GetString("P674", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6740() As String
            Get
                Return ResourceManager.GetString("P6740", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6741() As String
            Get
                Return ResourceManager.GetString("P6741", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6742() As String
            Get
                Return ResourceManager.GetString("P6742", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6743() As String
            Get
                Return ResourceManager.GetString("P6743", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6744() As String
            Get
                Return ResourceManager.GetString("P6744", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6745() As String
            Get
                Return ResourceManager.GetString("P6745", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6746() As String
            Get
                Return ResourceManager.GetString("P6746", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6747() As String
            Get
                Return ResourceManager.GetString("P6747", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6748() As String
            Get
                Return ResourceManager.GetString("P6748", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6749() As String
            Get
                Return ResourceManager.GetString("P6749", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P675() As String
            Get
                Return ResourceManager.GetString("P675", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6750() As String
            Get
                Return ResourceManager.GetString("P6750", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6751() As String
            Get
                Return ResourceManager.GetString("P6751", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6752() As String
            Get
                Return ResourceManager.GetString("P6752", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6753() As String
            Get
                Return ResourceManager.GetString("P6753", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6754() As String
            Get
                Return ResourceManager.GetString("P6754", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6755() As String
            Get
                Return ResourceManager.GetString("P6755", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6756() As String
            Get
                Return ResourceManager.GetString("P6756", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6757() As String
            Get
                Return ResourceManager.GetString("P6757", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6758() As String
            Get
                Return ResourceManager.GetString("P6758", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6759() As String
            Get
                Return ResourceManager.GetString("P6759", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P676() As String
            Get
                Return ResourceManager.GetString("P676", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6760() As String
            Get
                Return ResourceManager.GetString("P6760", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6761() As String
            Get
                Return ResourceManager.GetString("P6761", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6762() As String
            Get
                Return ResourceManager.GetString("P6762", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6763() As String
            Get
                Return ResourceManager.GetString("P6763", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6764() As String
            Get
                Return ResourceManager.GetString("P6764", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6765() As String
            Get
                Return ResourceManager.GetString("P6765", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6766() As String
            Get
                Return ResourceManager.GetString("P6766", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6767() As String
            Get
                Return ResourceManager.GetString("P6767", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6768() As String
            Get
                Return ResourceManager.GetString("P6768", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6769() As String
            Get
                Return ResourceManager.GetString("P6769", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P677() As String
            Get
                Return ResourceManager.GetString("P677", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6770() As String
            Get
                Return ResourceManager.GetString("P6770", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6771() As String
            Get
                Return ResourceManager.GetString("P6771", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6772() As String
            Get
                Return ResourceManager.GetString("P6772", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6773() As String
            Get
                Return ResourceManager.GetString("P6773", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6774() As String
            Get
                Return ResourceManager.GetString("P6774", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6775() As String
            Get
                Return ResourceManager.GetString("P6775", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6776() As String
            Get
                Return ResourceManager.GetString("P6776", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6777() As String
            Get
                Return ResourceManager.GetString("P6777", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6778() As String
            Get
                Return ResourceManager.GetString("P6778", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6779() As String
            Get
                Return ResourceManager.GetString("P6779", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P678() As String
            Get
                Return ResourceManager.GetString("P678", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6780() As String
            Get
                Return ResourceManager.GetString("P6780", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6781() As String
            Get
                Return ResourceManager.GetString("P6781", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6782() As String
            Get
                Return ResourceManager.GetString("P6782", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6783() As String
            Get
                Return ResourceManager.GetString("P6783", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6784() As String
            Get
                Return ResourceManager.GetString("P6784", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6785() As String
            Get
                Return ResourceManager.GetString("P6785", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6786() As String
            Get
                Return ResourceManager.GetString("P6786", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6787() As String
            Get
                Return ResourceManager.GetString("P6787", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6788() As String
            Get
                Return ResourceManager.GetString("P6788", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6789() As String
            Get
                Return ResourceManager.GetString("P6789", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P679() As String
            Get
                Return ResourceManager.GetString("P679", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6790() As String
            Get
                Return ResourceManager.GetString("P6790", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6791() As String
            Get
                Return ResourceManager.GetString("P6791", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6792() As String
            Get
                Return ResourceManager.GetString("P6792", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6793() As String
            Get
                Return ResourceManager.GetString("P6793", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6794() As String
            Get
                Return ResourceManager.GetString("P6794", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6795() As String
            Get
                Return ResourceManager.GetString("P6795", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6796() As String
            Get
                Return ResourceManager.GetString("P6796", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6797() As String
            Get
                Return ResourceManager.GetString("P6797", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6798() As String
            Get
                Return ResourceManager.GetString("P6798", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6799() As String
            Get
                Return ResourceManager.GetString("P6799", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P68() As String
            Get
                Return ResourceManager.GetString("P68", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P680() As String
            Get
                Return ResourceManager.GetString("P680", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6800() As String
            Get
                Return ResourceManager.GetString("P6800", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6801() As String
            Get
                Return ResourceManager.GetString("P6801", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6802() As String
            Get
                Return ResourceManager.GetString("P6802", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6803() As String
            Get
                Return ResourceManager.GetString("P6803", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6804() As String
            Get
                Return ResourceManager.GetString("P6804", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6805() As String
            Get
                Return ResourceManager.GetString("P6805", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6806() As String
            Get
                Return ResourceManager.GetString("P6806", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6807() As String
            Get
                Return ResourceManager.GetString("P6807", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6808() As String
            Get
                Return ResourceManager.GetString("P6808", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6809() As String
            Get
                Return ResourceManager.GetString("P6809", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P681() As String
            Get
                Return ResourceManager.GetString("P681", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6810() As String
            Get
                Return ResourceManager.GetString("P6810", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6811() As String
            Get
                Return ResourceManager.GetString("P6811", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6812() As String
            Get
                Return ResourceManager.GetString("P6812", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6813() As String
            Get
                Return ResourceManager.GetString("P6813", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6814() As String
            Get
                Return ResourceManager.GetString("P6814", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6815() As String
            Get
                Return ResourceManager.GetString("P6815", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6816() As String
            Get
                Return ResourceManager.GetString("P6816", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6817() As String
            Get
                Return ResourceManager.GetString("P6817", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6818() As String
            Get
                Return ResourceManager.GetString("P6818", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6819() As String
            Get
                Return ResourceManager.GetString("P6819", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P682() As String
            Get
                Return ResourceManager.GetString("P682", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6820() As String
            Get
                Return ResourceManager.GetString("P6820", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6821() As String
            Get
                Return ResourceManager.GetString("P6821", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6822() As String
            Get
                Return ResourceManager.GetString("P6822", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6823() As String
            Get
                Return ResourceManager.GetString("P6823", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6824() As String
            Get
                Return ResourceManager.GetString("P6824", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6825() As String
            Get
                Return ResourceManager.GetString("P6825", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6826() As String
            Get
                Return ResourceManager.GetString("P6826", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6827() As String
            Get
                Return ResourceManager.GetString("P6827", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6828() As String
            Get
                Return ResourceManager.GetString("P6828", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6829() As String
            Get
                Return ResourceManager.GetString("P6829", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P683() As String
            Get
                Return ResourceManager.GetString("P683", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6830() As String
            Get
                Return ResourceManager.GetString("P6830", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6831() As String
            Get
                Return ResourceManager.GetString("P6831", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6832() As String
            Get
                Return ResourceManager.GetString("P6832", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6833() As String
            Get
                Return ResourceManager.GetString("P6833", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6834() As String
            Get
                Return ResourceManager.GetString("P6834", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6835() As String
            Get
                Return ResourceManager.GetString("P6835", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6836() As String
            Get
                Return ResourceManager.GetString("P6836", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6837() As String
            Get
                Return ResourceManager.GetString("P6837", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6838() As String
            Get
                Return ResourceManager.GetString("P6838", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6839() As String
            Get
                Return ResourceManager.GetString("P6839", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P684() As String
            Get
                Return ResourceManager.GetString("P684", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6840() As String
            Get
                Return ResourceManager.GetString("P6840", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6841() As String
            Get
                Return ResourceManager.GetString("P6841", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6842() As String
            Get
                Return ResourceManager.GetString("P6842", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6843() As String
            Get
                Return ResourceManager.GetString("P6843", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6844() As String
            Get
                Return ResourceManager.GetString("P6844", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6845() As String
            Get
                Return ResourceManager.GetString("P6845", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6846() As String
            Get
                Return ResourceManager.GetString("P6846", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6847() As String
            Get
                Return ResourceManager.GetString("P6847", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6848() As String
            Get
                Return ResourceManager.GetString("P6848", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6849() As String
            Get
                Return ResourceManager.GetString("P6849", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P685() As String
            Get
                Return ResourceManager.GetString("P685", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6850() As String
            Get
                Return ResourceManager.GetString("P6850", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6851() As String
            Get
                Return ResourceManager.GetString("P6851", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6852() As String
            Get
                Return ResourceManager.GetString("P6852", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6853() As String
            Get
                Return ResourceManager.GetString("P6853", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6854() As String
            Get
                Return ResourceManager.GetString("P6854", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6855() As String
            Get
                Return ResourceManager.GetString("P6855", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6856() As String
            Get
                Return ResourceManager.GetString("P6856", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6857() As String
            Get
                Return ResourceManager.GetString("P6857", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6858() As String
            Get
                Return ResourceManager.GetString("P6858", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6859() As String
            Get
                Return ResourceManager.GetString("P6859", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P686() As String
            Get
                Return ResourceManager.GetString("P686", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6860() As String
            Get
                Return ResourceManager.GetString("P6860", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6861() As String
            Get
                Return ResourceManager.GetString("P6861", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6862() As String
            Get
                Return ResourceManager.GetString("P6862", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6863() As String
            Get
                Return ResourceManager.GetString("P6863", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6864() As String
            Get
                Return ResourceManager.GetString("P6864", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6865() As String
            Get
                Return ResourceManager.GetString("P6865", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6866() As String
            Get
                Return ResourceManager.GetString("P6866", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6867() As String
            Get
                Return ResourceManager.GetString("P6867", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6868() As String
            Get
                Return ResourceManager.GetString("P6868", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6869() As String
            Get
                Return ResourceManager.GetString("P6869", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P687() As String
            Get
                Return ResourceManager.GetString("P687", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6870() As String
            Get
                Return ResourceManager.GetString("P6870", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6871() As String
            Get
                Return ResourceManager.GetString("P6871", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6872() As String
            Get
                Return ResourceManager.GetString("P6872", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6873() As String
            Get
                Return ResourceManager.GetString("P6873", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6874() As String
            Get
                Return ResourceManager.GetString("P6874", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6875() As String
            Get
                Return ResourceManager.GetString("P6875", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6876() As String
            Get
                Return ResourceManager.GetString("P6876", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6877() As String
            Get
                Return ResourceManager.GetString("P6877", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6878() As String
            Get
                Return ResourceManager.GetString("P6878", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6879() As String
            Get
                Return ResourceManager.GetString("P6879", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P688() As String
            Get
                Return ResourceManager.GetString("P688", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6880() As String
            Get
                Return ResourceManager.GetString("P6880", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6881() As String
            Get
                Return ResourceManager.GetString("P6881", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6882() As String
            Get
                Return ResourceManager.GetString("P6882", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6883() As String
            Get
                Return ResourceManager.GetString("P6883", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6884() As String
            Get
                Return ResourceManager.GetString("P6884", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6885() As String
            Get
                Return ResourceManager.GetString("P6885", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6886() As String
            Get
                Return ResourceManager.GetString("P6886", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6887() As String
            Get
                Return ResourceManager.GetString("P6887", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6888() As String
            Get
                Return ResourceManager.GetString("P6888", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6889() As String
            Get
                Return ResourceManager.GetString("P6889", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P689() As String
            Get
                Return ResourceManager.GetString("P689", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6890() As String
            Get
                Return ResourceManager.GetString("P6890", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6891() As String
            Get
                Return ResourceManager.GetString("P6891", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6892() As String
            Get
                Return ResourceManager.GetString("P6892", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6893() As String
            Get
                Return ResourceManager.GetString("P6893", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6894() As String
            Get
                Return ResourceManager.GetString("P6894", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6895() As String
            Get
                Return ResourceManager.GetString("P6895", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6896() As String
            Get
                Return ResourceManager.GetString("P6896", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6897() As String
            Get
                Return ResourceManager.GetString("P6897", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6898() As String
            Get
                Return ResourceManager.GetString("P6898", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6899() As String
            Get
                Return ResourceManager.GetString("P6899", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P69() As String
            Get
                Return ResourceManager.GetString("P69", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P690() As String
            Get
                Return ResourceManager.GetString("P690", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6900() As String
            Get
                Return ResourceManager.GetString("P6900", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6901() As String
            Get
                Return ResourceManager.GetString("P6901", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6902() As String
            Get
                Return ResourceManager.GetString("P6902", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6903() As String
            Get
                Return ResourceManager.GetString("P6903", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6904() As String
            Get
                Return ResourceManager.GetString("P6904", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6905() As String
            Get
                Return ResourceManager.GetString("P6905", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6906() As String
            Get
                Return ResourceManager.GetString("P6906", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6907() As String
            Get
                Return ResourceManager.GetString("P6907", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6908() As String
            Get
                Return ResourceManager.GetString("P6908", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6909() As String
            Get
                Return ResourceManager.GetString("P6909", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P691() As String
            Get
                Return ResourceManager.GetString("P691", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6910() As String
            Get
                Return ResourceManager.GetString("P6910", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6911() As String
            Get
                Return ResourceManager.GetString("P6911", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6912() As String
            Get
                Return ResourceManager.GetString("P6912", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6913() As String
            Get
                Return ResourceManager.GetString("P6913", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6914() As String
            Get
                Return ResourceManager.GetString("P6914", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6915() As String
            Get
                Return ResourceManager.GetString("P6915", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6916() As String
            Get
                Return ResourceManager.GetString("P6916", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6917() As String
            Get
                Return ResourceManager.GetString("P6917", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6918() As String
            Get
                Return ResourceManager.GetString("P6918", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6919() As String
            Get
                Return ResourceManager.GetString("P6919", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P692() As String
            Get
                Return ResourceManager.GetString("P692", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6920() As String
            Get
                Return ResourceManager.GetString("P6920", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6921() As String
            Get
                Return ResourceManager.GetString("P6921", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6922() As String
            Get
                Return ResourceManager.GetString("P6922", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6923() As String
            Get
                Return ResourceManager.GetString("P6923", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6924() As String
            Get
                Return ResourceManager.GetString("P6924", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6925() As String
            Get
                Return ResourceManager.GetString("P6925", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6926() As String
            Get
                Return ResourceManager.GetString("P6926", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6927() As String
            Get
                Return ResourceManager.GetString("P6927", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6928() As String
            Get
                Return ResourceManager.GetString("P6928", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6929() As String
            Get
                Return ResourceManager.GetString("P6929", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P693() As String
            Get
                Return ResourceManager.GetString("P693", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6930() As String
            Get
                Return ResourceManager.GetString("P6930", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6931() As String
            Get
                Return ResourceManager.GetString("P6931", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6932() As String
            Get
                Return ResourceManager.GetString("P6932", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6933() As String
            Get
                Return ResourceManager.GetString("P6933", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6934() As String
            Get
                Return ResourceManager.GetString("P6934", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6935() As String
            Get
                Return ResourceManager.GetString("P6935", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6936() As String
            Get
                Return ResourceManager.GetString("P6936", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6937() As String
            Get
                Return ResourceManager.GetString("P6937", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6938() As String
            Get
                Return ResourceManager.GetString("P6938", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6939() As String
            Get
                Return ResourceManager.GetString("P6939", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P694() As String
            Get
                Return ResourceManager.GetString("P694", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6940() As String
            Get
                Return ResourceManager.GetString("P6940", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6941() As String
            Get
                Return ResourceManager.GetString("P6941", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6942() As String
            Get
                Return ResourceManager.GetString("P6942", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6943() As String
            Get
                Return ResourceManager.GetString("P6943", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6944() As String
            Get
                Return ResourceManager.GetString("P6944", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6945() As String
            Get
                Return ResourceManager.GetString("P6945", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6946() As String
            Get
                Return ResourceManager.GetString("P6946", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6947() As String
            Get
                Return ResourceManager.GetString("P6947", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6948() As String
            Get
                Return ResourceManager.GetString("P6948", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6949() As String
            Get
                Return ResourceManager.GetString("P6949", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P695() As String
            Get
                Return ResourceManager.GetString("P695", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6950() As String
            Get
                Return ResourceManager.GetString("P6950", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6951() As String
            Get
                Return ResourceManager.GetString("P6951", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6952() As String
            Get
                Return ResourceManager.GetString("P6952", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6953() As String
            Get
                Return ResourceManager.GetString("P6953", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6954() As String
            Get
                Return ResourceManager.GetString("P6954", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6955() As String
            Get
                Return ResourceManager.GetString("P6955", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6956() As String
            Get
                Return ResourceManager.GetString("P6956", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6957() As String
            Get
                Return ResourceManager.GetString("P6957", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6958() As String
            Get
                Return ResourceManager.GetString("P6958", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6959() As String
            Get
                Return ResourceManager.GetString("P6959", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P696() As String
            Get
                Return ResourceManager.GetString("P696", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6960() As String
            Get
                Return ResourceManager.GetString("P6960", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6961() As String
            Get
                Return ResourceManager.GetString("P6961", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P6962() As String
            Get
                Return ResourceManager.GetString("P6962", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
