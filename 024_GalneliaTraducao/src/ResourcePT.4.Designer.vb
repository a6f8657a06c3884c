Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P10763() As String
            Get
                Return ResourceManager.GetString("P10763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10764() As String
            Get
                Return ResourceManager.GetString("P10764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10765() As String
            Get
                Return ResourceManager.GetString("P10765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10766() As String
            Get
                Return ResourceManager.GetString("P10766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10767() As String
            Get
                Return ResourceManager.GetString("P10767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10768() As String
            Get
                Return ResourceManager.GetString("P10768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10769() As String
            Get
                Return ResourceManager.GetString("P10769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1077() As String
            Get
                Return ResourceManager.GetString("P1077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10770() As String
            Get
                Return ResourceManager.GetString("P10770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10771() As String
            Get
                Return ResourceManager.GetString("P10771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10772() As String
            Get
                Return ResourceManager.GetString("P10772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10773() As String
            Get
                Return ResourceManager.GetString("P10773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10774() As String
            Get
                Return ResourceManager.GetString("P10774", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10775() As String
            Get
                Return ResourceManager.GetString("P10775", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10776() As String
            Get
                Return ResourceManager.GetString("P10776", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10777() As String
            Get
                Return ResourceManager.GetString("P10777", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10778() As String
            Get
                Return ResourceManager.GetString("P10778", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10779() As String
            Get
                Return ResourceManager.GetString("P10779", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1078() As String
            Get
                Return ResourceManager.GetString("P1078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10780() As String
            Get
                Return ResourceManager.GetString("P10780", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10781() As String
            Get
                Return ResourceManager.GetString("P10781", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10782() As String
            Get
                Return ResourceManager.GetString("P10782", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10783() As String
            Get
                Return ResourceManager.GetString("P10783", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10784() As String
            Get
                Return ResourceManager.GetString("P10784", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10785() As String
            Get
                Return ResourceManager.GetString("P10785", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10786() As String
            Get
                Return ResourceManager.GetString("P10786", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10787() As String
            Get
                Return ResourceManager.GetString("P10787", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10788() As String
            Get
                Return ResourceManager.GetString("P10788", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10789() As String
            Get
                Return ResourceManager.GetString("P10789", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1079() As String
            Get
                Return ResourceManager.GetString("P1079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10790() As String
            Get
                Return ResourceManager.GetString("P10790", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10791() As String
            Get
                Return ResourceManager.GetString("P10791", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10792() As String
            Get
                Return ResourceManager.GetString("P10792", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10793() As String
            Get
                Return ResourceManager.GetString("P10793", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10794() As String
            Get
                Return ResourceManager.GetString("P10794", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10795() As String
            Get
                Return ResourceManager.GetString("P10795", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10796() As String
            Get
                Return ResourceManager.GetString("P10796", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10797() As String
            Get
                Return ResourceManager.GetString("P10797", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10798() As String
            Get
                Return ResourceManager.GetString("P10798", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10799() As String
            Get
                Return ResourceManager.GetString("P10799", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P108() As String
            Get
                Return ResourceManager.GetString("P108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1080() As String
            Get
                Return ResourceManager.GetString("P1080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10800() As String
            Get
                Return ResourceManager.GetString("P10800", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10801() As String
            Get
                Return ResourceManager.GetString("P10801", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10802() As String
            Get
                Return ResourceManager.GetString("P10802", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10803() As String
            Get
                Return ResourceManager.GetString("P10803", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10804() As String
            Get
                Return ResourceManager.GetString("P10804", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10805() As String
            Get
                Return ResourceManager.GetString("P10805", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10806() As String
            Get
                Return ResourceManager.GetString("P10806", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10807() As String
            Get
                Return ResourceManager.GetString("P10807", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10808() As String
            Get
                Return ResourceManager.GetString("P10808", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10809() As String
            Get
                Return ResourceManager.GetString("P10809", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1081() As String
            Get
                Return ResourceManager.GetString("P1081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10810() As String
            Get
                Return ResourceManager.GetString("P10810", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10811() As String
            Get
                Return ResourceManager.GetString("P10811", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10812() As String
            Get
                Return ResourceManager.GetString("P10812", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10813() As String
            Get
                Return ResourceManager.GetString("P10813", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10814() As String
            Get
                Return ResourceManager.GetString("P10814", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10815() As String
            Get
                Return ResourceManager.GetString("P10815", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10816() As String
            Get
                Return ResourceManager.GetString("P10816", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10817() As String
            Get
                Return ResourceManager.GetString("P10817", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10818() As String
            Get
                Return ResourceManager.GetString("P10818", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10819() As String
            Get
                Return ResourceManager.GetString("P10819", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1082() As String
            Get
                Return ResourceManager.GetString("P1082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10820() As String
            Get
                Return ResourceManager.GetString("P10820", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10821() As String
            Get
                Return ResourceManager.GetString("P10821", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10822() As String
            Get
                Return ResourceManager.GetString("P10822", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10823() As String
            Get
                Return ResourceManager.GetString("P10823", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10824() As String
            Get
                Return ResourceManager.GetString("P10824", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10825() As String
            Get
                Return ResourceManager.GetString("P10825", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10826() As String
            Get
                Return ResourceManager.GetString("P10826", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10827() As String
            Get
                Return ResourceManager.GetString("P10827", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10828() As String
            Get
                Return ResourceManager.GetString("P10828", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10829() As String
            Get
                Return ResourceManager.GetString("P10829", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1083() As String
            Get
                Return ResourceManager.GetString("P1083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10830() As String
            Get
                Return ResourceManager.GetString("P10830", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10831() As String
            Get
                Return ResourceManager.GetString("P10831", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10832() As String
            Get
                Return ResourceManager.GetString("P10832", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10833() As String
            Get
                Return ResourceManager.GetString("P10833", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10834() As String
            Get
                Return ResourceManager.GetString("P10834", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10835() As String
            Get
                Return ResourceManager.GetString("P10835", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10836() As String
            Get
                Return ResourceManager.GetString("P10836", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10837() As String
            Get
                Return ResourceManager.GetString("P10837", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10838() As String
            Get
                Return ResourceManager.GetString("P10838", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10839() As String
            Get
                Return ResourceManager.GetString("P10839", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1084() As String
            Get
                Return ResourceManager.GetString("P1084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10840() As String
            Get
                Return ResourceManager.GetString("P10840", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10841() As String
            Get
                Return ResourceManager.GetString("P10841", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10842() As String
            Get
                Return ResourceManager.GetString("P10842", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10843() As String
            Get
                Return ResourceManager.GetString("P10843", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10844() As String
            Get
                Return ResourceManager.GetString("P10844", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10845() As String
            Get
                Return ResourceManager.GetString("P10845", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10846() As String
            Get
                Return ResourceManager.GetString("P10846", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10847() As String
            Get
                Return ResourceManager.GetString("P10847", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10848() As String
            Get
                Return ResourceManager.GetString("P10848", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10849() As String
            Get
                Return ResourceManager.GetString("P10849", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1085() As String
            Get
                Return ResourceManager.GetString("P1085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10850() As String
            Get
                Return ResourceManager.GetString("P10850", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10851() As String
            Get
                Return ResourceManager.GetString("P10851", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10852() As String
            Get
                Return ResourceManager.GetString("P10852", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10853() As String
            Get
                Return ResourceManager.GetString("P10853", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10854() As String
            Get
                Return ResourceManager.GetString("P10854", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10855() As String
            Get
                Return ResourceManager.GetString("P10855", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10856() As String
            Get
                Return ResourceManager.GetString("P10856", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10857() As String
            Get
                Return ResourceManager.GetString("P10857", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10858() As String
            Get
                Return ResourceManager.GetString("P10858", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10859() As String
            Get
                Return ResourceManager.GetString("P10859", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1086() As String
            Get
                Return ResourceManager.GetString("P1086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10860() As String
            Get
                Return ResourceManager.GetString("P10860", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10861() As String
            Get
                Return ResourceManager.GetString("P10861", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10862() As String
            Get
                Return ResourceManager.GetString("P10862", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10863() As String
            Get
                Return ResourceManager.GetString("P10863", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10864() As String
            Get
                Return ResourceManager.GetString("P10864", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10865() As String
            Get
                Return ResourceManager.GetString("P10865", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10866() As String
            Get
                Return ResourceManager.GetString("P10866", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10867() As String
            Get
                Return ResourceManager.GetString("P10867", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10868() As String
            Get
                Return ResourceManager.GetString("P10868", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10869() As String
            Get
                Return ResourceManager.GetString("P10869", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1087() As String
            Get
                Return ResourceManager.GetString("P1087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10870() As String
            Get
                Return ResourceManager.GetString("P10870", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10871() As String
            Get
                Return ResourceManager.GetString("P10871", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10872() As String
            Get
                Return ResourceManager.GetString("P10872", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10873() As String
            Get
                Return ResourceManager.GetString("P10873", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10874() As String
            Get
                Return ResourceManager.GetString("P10874", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10875() As String
            Get
                Return ResourceManager.GetString("P10875", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10876() As String
            Get
                Return ResourceManager.GetString("P10876", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10877() As String
            Get
                Return ResourceManager.GetString("P10877", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10878() As String
            Get
                Return ResourceManager.GetString("P10878", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10879() As String
            Get
                Return ResourceManager.GetString("P10879", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1088() As String
            Get
                Return ResourceManager.GetString("P1088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10880() As String
            Get
                Return ResourceManager.GetString("P10880", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10881() As String
            Get
                Return ResourceManager.GetString("P10881", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10882() As String
            Get
                Return ResourceManager.GetString("P10882", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10883() As String
            Get
                Return ResourceManager.GetString("P10883", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10884() As String
            Get
                Return ResourceManager.GetString("P10884", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10885() As String
            Get
                Return ResourceManager.GetString("P10885", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10886() As String
            Get
                Return ResourceManager.GetString("P10886", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10887() As String
            Get
                Return ResourceManager.GetString("P10887", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10888() As String
            Get
                Return ResourceManager.GetString("P10888", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10889() As String
            Get
                Return ResourceManager.GetString("P10889", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1089() As String
            Get
                Return ResourceManager.GetString("P1089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10890() As String
            Get
                Return ResourceManager.GetString("P10890", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10891() As String
            Get
                Return ResourceManager.GetString("P10891", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10892() As String
            Get
                Return ResourceManager.GetString("P10892", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10893() As String
            Get
                Return ResourceManager.GetString("P10893", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10894() As String
            Get
                Return ResourceManager.GetString("P10894", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10895() As String
            Get
                Return ResourceManager.GetString("P10895", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10896() As String
            Get
                Return ResourceManager.GetString("P10896", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10897() As String
            Get
                Return ResourceManager.GetString("P10897", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10898() As String
            Get
                Return ResourceManager.GetString("P10898", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10899() As String
            Get
                Return ResourceManager.GetString("P10899", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P109() As String
            Get
                Return ResourceManager.GetString("P109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1090() As String
            Get
                Return ResourceManager.GetString("P1090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10900() As String
            Get
                Return ResourceManager.GetString("P10900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10901() As String
            Get
                Return ResourceManager.GetString("P10901", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10902() As String
            Get
                Return ResourceManager.GetString("P10902", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10903() As String
            Get
                Return ResourceManager.GetString("P10903", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10904() As String
            Get
                Return ResourceManager.GetString("P10904", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10905() As String
            Get
                Return ResourceManager.GetString("P10905", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10906() As String
            Get
                Return ResourceManager.GetString("P10906", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10907() As String
            Get
                Return ResourceManager.GetString("P10907", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10908() As String
            Get
                Return ResourceManager.GetString("P10908", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10909() As String
            Get
                Return ResourceManager.GetString("P10909", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1091() As String
            Get
                Return ResourceManager.GetString("P1091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10910() As String
            Get
                Return ResourceManager.GetString("P10910", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10911() As String
            Get
                Return ResourceManager.GetString("P10911", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10912() As String
            Get
                Return ResourceManager.GetString("P10912", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10913() As String
            Get
                Return ResourceManager.GetString("P10913", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10914() As String
            Get
                Return ResourceManager.GetString("P10914", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10915() As String
            Get
                Return ResourceManager.GetString("P10915", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10916() As String
            Get
                Return ResourceManager.GetString("P10916", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10917() As String
            Get
                Return ResourceManager.GetString("P10917", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10918() As String
            Get
                Return ResourceManager.GetString("P10918", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10919() As String
            Get
                Return ResourceManager.GetString("P10919", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1092() As String
            Get
                Return ResourceManager.GetString("P1092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10920() As String
            Get
                Return ResourceManager.GetString("P10920", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10921() As String
            Get
                Return ResourceManager.GetString("P10921", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10922() As String
            Get
                Return ResourceManager.GetString("P10922", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10923() As String
            Get
                Return ResourceManager.GetString("P10923", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10924() As String
            Get
                Return ResourceManager.GetString("P10924", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10925() As String
            Get
                Return ResourceManager.GetString("P10925", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10926() As String
            Get
                Return ResourceManager.GetString("P10926", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10927() As String
            Get
                Return ResourceManager.GetString("P10927", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10928() As String
            Get
                Return ResourceManager.GetString("P10928", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10929() As String
            Get
                Return ResourceManager.GetString("P10929", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1093() As String
            Get
                Return ResourceManager.GetString("P1093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10930() As String
            Get
                Return ResourceManager.GetString("P10930", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10931() As String
            Get
                Return ResourceManager.GetString("P10931", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10932() As String
            Get
                Return ResourceManager.GetString("P10932", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10933() As String
            Get
                Return ResourceManager.GetString("P10933", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10934() As String
            Get
                Return ResourceManager.GetString("P10934", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10935() As String
            Get
                Return ResourceManager.GetString("P10935", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10936() As String
            Get
                Return ResourceManager.GetString("P10936", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10937() As String
            Get
                Return ResourceManager.GetString("P10937", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10938() As String
            Get
                Return ResourceManager.GetString("P10938", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10939() As String
            Get
                Return ResourceManager.GetString("P10939", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1094() As String
            Get
                Return ResourceManager.GetString("P1094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10940() As String
            Get
                Return ResourceManager.GetString("P10940", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10941() As String
            Get
                Return ResourceManager.GetString("P10941", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10942() As String
            Get
                Return ResourceManager.GetString("P10942", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10943() As String
            Get
                Return ResourceManager.GetString("P10943", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10944() As String
            Get
                Return ResourceManager.GetString("P10944", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10945() As String
            Get
                Return ResourceManager.GetString("P10945", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10946() As String
            Get
                Return ResourceManager.GetString("P10946", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10947() As String
            Get
                Return ResourceManager.GetString("P10947", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10948() As String
            Get
                Return ResourceManager.GetString("P10948", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10949() As String
            Get
                Return ResourceManager.GetString("P10949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1095() As String
            Get
                Return ResourceManager.GetString("P1095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10950() As String
            Get
                Return ResourceManager.GetString("P10950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10951() As String
            Get
                Return ResourceManager.GetString("P10951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10952() As String
            Get
                Return ResourceManager.GetString("P10952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10953() As String
            Get
                Return ResourceManager.GetString("P10953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10954() As String
            Get
                Return ResourceManager.GetString("P10954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10955() As String
            Get
                Return ResourceManager.GetString("P10955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10956() As String
            Get
                Return ResourceManager.GetString("P10956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10957() As String
            Get
                Return ResourceManager.GetString("P10957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10958() As String
            Get
                Return ResourceManager.GetString("P10958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10959() As String
            Get
                Return ResourceManager.GetString("P10959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1096() As String
            Get
                Return ResourceManager.GetString("P1096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10960() As String
            Get
                Return ResourceManager.GetString("P10960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10961() As String
            Get
                Return ResourceManager.GetString("P10961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10962() As String
            Get
                Return ResourceManager.GetString("P10962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10963() As String
            Get
                Return ResourceManager.GetString("P10963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10964() As String
            Get
                Return ResourceManager.GetString("P10964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10965() As String
            Get
                Return ResourceManager.GetString("P10965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10966() As String
            Get
                Return ResourceManager.GetString("P10966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10967() As String
            Get
                Return ResourceManager.GetString("P10967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10968() As String
            Get
                Return ResourceManager.GetString("P10968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10969() As String
            Get
                Return ResourceManager.GetString("P10969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1097() As String
            Get
                Return ResourceManager.GetString("P1097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10970() As String
            Get
                Return ResourceManager.GetString("P10970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10971() As String
            Get
                Return ResourceManager.GetString("P10971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10972() As String
            Get
                Return ResourceManager.GetString("P10972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10973() As String
            Get
                Return ResourceManager.GetString("P10973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10974() As String
            Get
                Return ResourceManager.GetString("P10974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10975() As String
            Get
                Return ResourceManager.GetString("P10975", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10976() As String
            Get
                Return ResourceManager.GetString("P10976", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10977() As String
            Get
                Return ResourceManager.GetString("P10977", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10978() As String
            Get
                Return ResourceManager.GetString("P10978", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10979() As String
            Get
                Return ResourceManager.GetString("P10979", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1098() As String
            Get
                Return ResourceManager.GetString("P1098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10980() As String
            Get
                Return ResourceManager.GetString("P10980", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10981() As String
            Get
                Return ResourceManager.GetString("P10981", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10982() As String
            Get
                Return ResourceManager.GetString("P10982", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10983() As String
            Get
                Return ResourceManager.GetString("P10983", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10984() As String
            Get
                Return ResourceManager.GetString("P10984", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10985() As String
            Get
                Return ResourceManager.GetString("P10985", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10986() As String
            Get
                Return ResourceManager.GetString("P10986", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10987() As String
            Get
                Return ResourceManager.GetString("P10987", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10988() As String
            Get
                Return ResourceManager.GetString("P10988", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10989() As String
            Get
                Return ResourceManager.GetString("P10989", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1099() As String
            Get
                Return ResourceManager.GetString("P1099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10990() As String
            Get
                Return ResourceManager.GetString("P10990", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10991() As String
            Get
                Return ResourceManager.GetString("P10991", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10992() As String
            Get
                Return ResourceManager.GetString("P10992", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10993() As String
            Get
                Return ResourceManager.GetString("P10993", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10994() As String
            Get
                Return ResourceManager.GetString("P10994", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10995() As String
            Get
                Return ResourceManager.GetString("P10995", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10996() As String
            Get
                Return ResourceManager.GetString("P10996", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10997() As String
            Get
                Return ResourceManager.GetString("P10997", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10998() As String
            Get
                Return ResourceManager.GetString("P10998", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10999() As String
            Get
                Return ResourceManager.GetString("P10999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11() As String
            Get
                Return ResourceManager.GetString("P11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P110() As String
            Get
                Return ResourceManager.GetString("P110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1100() As String
            Get
                Return ResourceManager.GetString("P1100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11000() As String
            Get
                Return ResourceManager.GetString("P11000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11001() As String
            Get
                Return ResourceManager.GetString("P11001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11002() As String
            Get
                Return ResourceManager.GetString("P11002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11003() As String
            Get
                Return ResourceManager.GetString("P11003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11004() As String
            Get
                Return ResourceManager.GetString("P11004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11005() As String
            Get
                Return ResourceManager.GetString("P11005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11006() As String
            Get
                Return ResourceManager.GetString("P11006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11007() As String
            Get
                Return ResourceManager.GetString("P11007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11008() As String
            Get
                Return ResourceManager.GetString("P11008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11009() As String
            Get
                Return ResourceManager.GetString("P11009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1101() As String
            Get
                Return ResourceManager.GetString("P1101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11010() As String
            Get
                Return ResourceManager.GetString("P11010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11011() As String
            Get
                Return ResourceManager.GetString("P11011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11012() As String
            Get
                Return ResourceManager.GetString("P11012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11013() As String
            Get
                Return ResourceManager.GetString("P11013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11014() As String
            Get
                Return ResourceManager.GetString("P11014", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11015() As String
            Get
                Return ResourceManager.GetString("P11015", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11016() As String
            Get
                Return ResourceManager.GetString("P11016", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11017() As String
            Get
                Return ResourceManager.GetString("P11017", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11018() As String
            Get
                Return ResourceManager.GetString("P11018", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11019() As String
            Get
                Return ResourceManager.GetString("P11019", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
