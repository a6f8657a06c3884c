Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Class ResourceES
        
        Friend Shared ReadOnly Property P5154() As String
            Get
                Return ResourceManager.GetString("P5154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5155() As String
            Get
                Return ResourceManager.GetString("P5155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5156() As String
            Get
                Return ResourceManager.GetString("P5156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5157() As String
            Get
                Return ResourceManager.GetString("P5157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5158() As String
            Get
                Return ResourceManager.GetString("P5158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5159() As String
            Get
                Return ResourceManager.GetString("P5159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P516() As String
            Get
                Return ResourceManager.GetString("P516", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5160() As String
            Get
                Return ResourceManager.GetString("P5160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5161() As String
            Get
                Return ResourceManager.GetString("P5161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5162() As String
            Get
                Return ResourceManager.GetString("P5162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5163() As String
            Get
                Return ResourceManager.GetString("P5163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5164() As String
            Get
                Return ResourceManager.GetString("P5164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5165() As String
            Get
                Return ResourceManager.GetString("P5165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5166() As String
            Get
                Return ResourceManager.GetString("P5166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5167() As String
            Get
                Return ResourceManager.GetString("P5167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5168() As String
            Get
                Return ResourceManager.GetString("P5168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5169() As String
            Get
                Return ResourceManager.GetString("P5169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P517() As String
            Get
                Return ResourceManager.GetString("P517", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5170() As String
            Get
                Return ResourceManager.GetString("P5170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5171() As String
            Get
                Return ResourceManager.GetString("P5171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5172() As String
            Get
                Return ResourceManager.GetString("P5172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5173() As String
            Get
                Return ResourceManager.GetString("P5173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5174() As String
            Get
                Return ResourceManager.GetString("P5174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5175() As String
            Get
                Return ResourceManager.GetString("P5175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5176() As String
            Get
                Return ResourceManager.GetString("P5176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5177() As String
            Get
                Return ResourceManager.GetString("P5177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5178() As String
            Get
                Return ResourceManager.GetString("P5178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5179() As String
            Get
                Return ResourceManager.GetString("P5179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P518() As String
            Get
                Return ResourceManager.GetString("P518", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5180() As String
            Get
                Return ResourceManager.GetString("P5180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5181() As String
            Get
                Return ResourceManager.GetString("P5181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5182() As String
            Get
                Return ResourceManager.GetString("P5182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5183() As String
            Get
                Return ResourceManager.GetString("P5183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5184() As String
            Get
                Return ResourceManager.GetString("P5184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5185() As String
            Get
                Return ResourceManager.GetString("P5185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5186() As String
            Get
                Return ResourceManager.GetString("P5186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5187() As String
            Get
                Return ResourceManager.GetString("P5187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5188() As String
            Get
                Return ResourceManager.GetString("P5188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5189() As String
            Get
                Return ResourceManager.GetString("P5189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P519() As String
            Get
                Return ResourceManager.GetString("P519", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5190() As String
            Get
                Return ResourceManager.GetString("P5190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5191() As String
            Get
                Return ResourceManager.GetString("P5191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5192() As String
            Get
                Return ResourceManager.GetString("P5192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5193() As String
            Get
                Return ResourceManager.GetString("P5193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5194() As String
            Get
                Return ResourceManager.GetString("P5194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5195() As String
            Get
                Return ResourceManager.GetString("P5195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5196() As String
            Get
                Return ResourceManager.GetString("P5196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5197() As String
            Get
                Return ResourceManager.GetString("P5197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5198() As String
            Get
                Return ResourceManager.GetString("P5198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5199() As String
            Get
                Return ResourceManager.GetString("P5199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P52() As String
            Get
                Return ResourceManager.GetString("P52", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P520() As String
            Get
                Return ResourceManager.GetString("P520", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5200() As String
            Get
                Return ResourceManager.GetString("P5200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5201() As String
            Get
                Return ResourceManager.GetString("P5201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5202() As String
            Get
                Return ResourceManager.GetString("P5202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5203() As String
            Get
                Return ResourceManager.GetString("P5203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5204() As String
            Get
                Return ResourceManager.GetString("P5204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5205() As String
            Get
                Return ResourceManager.GetString("P5205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5206() As String
            Get
                Return ResourceManager.GetString("P5206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5207() As String
            Get
                Return ResourceManager.GetString("P5207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5208() As String
            Get
                Return ResourceManager.GetString("P5208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5209() As String
            Get
                Return ResourceManager.GetString("P5209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P521() As String
            Get
                Return ResourceManager.GetString("P521", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5210() As String
            Get
                Return ResourceManager.GetString("P5210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5211() As String
            Get
                Return ResourceManager.GetString("P5211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5212() As String
            Get
                Return ResourceManager.GetString("P5212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5213() As String
            Get
                Return ResourceManager.GetString("P5213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5214() As String
            Get
                Return ResourceManager.GetString("P5214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5215() As String
            Get
                Return ResourceManager.GetString("P5215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5216() As String
            Get
                Return ResourceManager.GetString("P5216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5217() As String
            Get
                Return ResourceManager.GetString("P5217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5218() As String
            Get
                Return ResourceManager.GetString("P5218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5219() As String
            Get
                Return ResourceManager.GetString("P5219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P522() As String
            Get
                Return ResourceManager.GetString("P522", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5220() As String
            Get
                Return ResourceManager.GetString("P5220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5221() As String
            Get
                Return ResourceManager.GetString("P5221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5222() As String
            Get
                Return ResourceManager.GetString("P5222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5223() As String
            Get
                Return ResourceManager.GetString("P5223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5224() As String
            Get
                Return ResourceManager.GetString("P5224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5225() As String
            Get
                Return ResourceManager.GetString("P5225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5226() As String
            Get
                Return ResourceManager.GetString("P5226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5227() As String
            Get
                Return ResourceManager.GetString("P5227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5228() As String
            Get
                Return ResourceManager.GetString("P5228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5229() As String
            Get
                Return ResourceManager.GetString("P5229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P523() As String
            Get
                Return ResourceManager.GetString("P523", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5230() As String
            Get
                Return ResourceManager.GetString("P5230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5231() As String
            Get
                Return ResourceManager.GetString("P5231", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5232() As String
            Get
                Return ResourceManager.GetString("P5232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5233() As String
            Get
                Return ResourceManager.GetString("P5233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5234() As String
            Get
                Return ResourceManager.GetString("P5234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5235() As String
            Get
                Return ResourceManager.GetString("P5235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5236() As String
            Get
                Return ResourceManager.GetString("P5236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5237() As String
            Get
                Return ResourceManager.GetString("P5237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5238() As String
            Get
                Return ResourceManager.GetString("P5238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5239() As String
            Get
                Return ResourceManager.GetString("P5239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P524() As String
            Get
                Return ResourceManager.GetString("P524", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5240() As String
            Get
                Return ResourceManager.GetString("P5240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5241() As String
            Get
                Return ResourceManager.GetString("P5241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5242() As String
            Get
                Return ResourceManager.GetString("P5242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5243() As String
            Get
                Return ResourceManager.GetString("P5243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5244() As String
            Get
                Return ResourceManager.GetString("P5244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5245() As String
            Get
                Return ResourceManager.GetString("P5245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5246() As String
            Get
                Return ResourceManager.GetString("P5246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5247() As String
            Get
                Return ResourceManager.GetString("P5247", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5248() As String
            Get
                Return ResourceManager.GetString("P5248", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5249() As String
            Get
                Return ResourceManager.GetString("P5249", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P525() As String
            Get
                Return ResourceManager.GetString("P525", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5250() As String
            Get
                Return ResourceManager.GetString("P5250", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5251() As String
            Get
                Return ResourceManager.GetString("P5251", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5252() As String
            Get
                Return ResourceManager.GetString("P5252", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5253() As String
            Get
                Return ResourceManager.GetString("P5253", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5254() As String
            Get
                Return ResourceManager.GetString("P5254", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5255() As String
            Get
                Return ResourceManager.GetString("P5255", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5256() As String
            Get
                Return ResourceManager.GetString("P5256", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5257() As String
            Get
                Return ResourceManager.GetString("P5257", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5258() As String
            Get
                Return ResourceManager.GetString("P5258", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5259() As String
            Get
                Return ResourceManager.GetString("P5259", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P526() As String
            Get
                Return ResourceManager.GetString("P526", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5260() As String
            Get
                Return ResourceManager.GetString("P5260", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5261() As String
            Get
                Return ResourceManager.GetString("P5261", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5262() As String
            Get
                Return ResourceManager.GetString("P5262", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5263() As String
            Get
                Return ResourceManager.GetString("P5263", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5264() As String
            Get
                Return ResourceManager.GetString("P5264", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5265() As String
            Get
                Return ResourceManager.GetString("P5265", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5266() As String
            Get
                Return ResourceManager.GetString("P5266", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5267() As String
            Get
                Return ResourceManager.GetString("P5267", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5268() As String
            Get
                Return ResourceManager.GetString("P5268", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5269() As String
            Get
                Return ResourceManager.GetString("P5269", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P527() As String
            Get
                Return ResourceManager.GetString("P527", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5270() As String
            Get
                Return ResourceManager.GetString("P5270", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5271() As String
            Get
                Return ResourceManager.GetString("P5271", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5272() As String
            Get
                Return ResourceManager.GetString("P5272", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5273() As String
            Get
                Return ResourceManager.GetString("P5273", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5274() As String
            Get
                Return ResourceManager.GetString("P5274", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5275() As String
            Get
                Return ResourceManager.GetString("P5275", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5276() As String
            Get
                Return ResourceManager.GetString("P5276", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5277() As String
            Get
                Return ResourceManager.GetString("P5277", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5278() As String
            Get
                Return ResourceManager.GetString("P5278", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5279() As String
            Get
                Return ResourceManager.GetString("P5279", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P528() As String
            Get
                Return ResourceManager.GetString("P528", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5280() As String
            Get
                Return ResourceManager.GetString("P5280", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5281() As String
            Get
                Return ResourceManager.GetString("P5281", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5282() As String
            Get
                Return ResourceManager.GetString("P5282", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5283() As String
            Get
                Return ResourceManager.GetString("P5283", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5284() As String
            Get
                Return ResourceManager.GetString("P5284", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5285() As String
            Get
                Return ResourceManager.GetString("P5285", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5286() As String
            Get
                Return ResourceManager.GetString("P5286", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5287() As String
            Get
                Return ResourceManager.GetString("P5287", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5288() As String
            Get
                Return ResourceManager.GetString("P5288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5289() As String
            Get
                Return ResourceManager.GetString("P5289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P529() As String
            Get
                Return ResourceManager.GetString("P529", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5290() As String
            Get
                Return ResourceManager.GetString("P5290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5291() As String
            Get
                Return ResourceManager.GetString("P5291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5292() As String
            Get
                Return ResourceManager.GetString("P5292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5293() As String
            Get
                Return ResourceManager.GetString("P5293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5294() As String
            Get
                Return ResourceManager.GetString("P5294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5295() As String
            Get
                Return ResourceManager.GetString("P5295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5296() As String
            Get
                Return ResourceManager.GetString("P5296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5297() As String
            Get
                Return ResourceManager.GetString("P5297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5298() As String
            Get
                Return ResourceManager.GetString("P5298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5299() As String
            Get
                Return ResourceManager.GetString("P5299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P53() As String
            Get
                Return ResourceManager.GetString("P53", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P530() As String
            Get
                Return ResourceManager.GetString("P530", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5300() As String
            Get
                Return ResourceManager.GetString("P5300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5301() As String
            Get
                Return ResourceManager.GetString("P5301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5302() As String
            Get
                Return ResourceManager.GetString("P5302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5303() As String
            Get
                Return ResourceManager.GetString("P5303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5304() As String
            Get
                Return ResourceManager.GetString("P5304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5305() As String
            Get
                Return ResourceManager.GetString("P5305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5306() As String
            Get
                Return ResourceManager.GetString("P5306", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5307() As String
            Get
                Return ResourceManager.GetString("P5307", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5308() As String
            Get
                Return ResourceManager.GetString("P5308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5309() As String
            Get
                Return ResourceManager.GetString("P5309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P531() As String
            Get
                Return ResourceManager.GetString("P531", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5310() As String
            Get
                Return ResourceManager.GetString("P5310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5311() As String
            Get
                Return ResourceManager.GetString("P5311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5312() As String
            Get
                Return ResourceManager.GetString("P5312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5313() As String
            Get
                Return ResourceManager.GetString("P5313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5314() As String
            Get
                Return ResourceManager.GetString("P5314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5315() As String
            Get
                Return ResourceManager.GetString("P5315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5316() As String
            Get
                Return ResourceManager.GetString("P5316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5317() As String
            Get
                Return ResourceManager.GetString("P5317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5318() As String
            Get
                Return ResourceManager.GetString("P5318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5319() As String
            Get
                Return ResourceManager.GetString("P5319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P532() As String
            Get
                Return ResourceManager.GetString("P532", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5320() As String
            Get
                Return ResourceManager.GetString("P5320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5321() As String
            Get
                Return ResourceManager.GetString("P5321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5322() As String
            Get
                Return ResourceManager.GetString("P5322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5323() As String
            Get
                Return ResourceManager.GetString("P5323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5324() As String
            Get
                Return ResourceManager.GetString("P5324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5325() As String
            Get
                Return ResourceManager.GetString("P5325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5326() As String
            Get
                Return ResourceManager.GetString("P5326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5327() As String
            Get
                Return ResourceManager.GetString("P5327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5328() As String
            Get
                Return ResourceManager.GetString("P5328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5329() As String
            Get
                Return ResourceManager.GetString("P5329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P533() As String
            Get
                Return ResourceManager.GetString("P533", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5330() As String
            Get
                Return ResourceManager.GetString("P5330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5331() As String
            Get
                Return ResourceManager.GetString("P5331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5332() As String
            Get
                Return ResourceManager.GetString("P5332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5333() As String
            Get
                Return ResourceManager.GetString("P5333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5334() As String
            Get
                Return ResourceManager.GetString("P5334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5335() As String
            Get
                Return ResourceManager.GetString("P5335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5336() As String
            Get
                Return ResourceManager.GetString("P5336", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5337() As String
            Get
                Return ResourceManager.GetString("P5337", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5338() As String
            Get
                Return ResourceManager.GetString("P5338", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5339() As String
            Get
                Return ResourceManager.GetString("P5339", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P534() As String
            Get
                Return ResourceManager.GetString("P534", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5340() As String
            Get
                Return ResourceManager.GetString("P5340", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5341() As String
            Get
                Return ResourceManager.GetString("P5341", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5342() As String
            Get
                Return ResourceManager.GetString("P5342", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5343() As String
            Get
                Return ResourceManager.GetString("P5343", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5344() As String
            Get
                Return ResourceManager.GetString("P5344", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5345() As String
            Get
                Return ResourceManager.GetString("P5345", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5346() As String
            Get
                Return ResourceManager.GetString("P5346", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5347() As String
            Get
                Return ResourceManager.GetString("P5347", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5348() As String
            Get
                Return ResourceManager.GetString("P5348", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5349() As String
            Get
                Return ResourceManager.GetString("P5349", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P535() As String
            Get
                Return ResourceManager.GetString("P535", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5350() As String
            Get
                Return ResourceManager.GetString("P5350", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5351() As String
            Get
                Return ResourceManager.GetString("P5351", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5352() As String
            Get
                Return ResourceManager.GetString("P5352", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5353() As String
            Get
                Return ResourceManager.GetString("P5353", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5354() As String
            Get
                Return ResourceManager.GetString("P5354", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5355() As String
            Get
                Return ResourceManager.GetString("P5355", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5356() As String
            Get
                Return ResourceManager.GetString("P5356", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5357() As String
            Get
                Return ResourceManager.GetString("P5357", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5358() As String
            Get
                Return ResourceManager.GetString("P5358", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5359() As String
            Get
                Return ResourceManager.GetString("P5359", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P536() As String
            Get
                Return ResourceManager.GetString("P536", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5360() As String
            Get
                Return ResourceManager.GetString("P5360", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5361() As String
            Get
                Return ResourceManager.GetString("P5361", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5362() As String
            Get
                Return ResourceManager.GetString("P5362", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5363() As String
            Get
                Return ResourceManager.GetString("P5363", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5364() As String
            Get
                Return ResourceManager.GetString("P5364", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5365() As String
            Get
                Return ResourceManager.GetString("P5365", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5366() As String
            Get
                Return ResourceManager.GetString("P5366", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5367() As String
            Get
                Return ResourceManager.GetString("P5367", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5368() As String
            Get
                Return ResourceManager.GetString("P5368", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5369() As String
            Get
                Return ResourceManager.GetString("P5369", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P537() As String
            Get
                Return ResourceManager.GetString("P537", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5370() As String
            Get
                Return ResourceManager.GetString("P5370", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5371() As String
            Get
                Return ResourceManager.GetString("P5371", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5372() As String
            Get
                Return ResourceManager.GetString("P5372", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5373() As String
            Get
                Return ResourceManager.GetString("P5373", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5374() As String
            Get
                Return ResourceManager.GetString("P5374", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5375() As String
            Get
                Return ResourceManager.GetString("P5375", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5376() As String
            Get
                Return ResourceManager.GetString("P5376", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5377() As String
            Get
                Return ResourceManager.GetString("P5377", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5378() As String
            Get
                Return ResourceManager.GetString("P5378", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5379() As String
            Get
                Return ResourceManager.GetString("P5379", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P538() As String
            Get
                Return ResourceManager.GetString("P538", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5380() As String
            Get
                Return ResourceManager.GetString("P5380", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5381() As String
            Get
                Return ResourceManager.GetString("P5381", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5382() As String
            Get
                Return ResourceManager.GetString("P5382", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5383() As String
            Get
                Return ResourceManager.GetString("P5383", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5384() As String
            Get
                Return ResourceManager.GetString("P5384", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5385() As String
            Get
                Return ResourceManager.GetString("P5385", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5386() As String
            Get
                Return ResourceManager.GetString("P5386", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5387() As String
            Get
                Return ResourceManager.GetString("P5387", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5388() As String
            Get
                Return ResourceManager.GetString("P5388", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5389() As String
            Get
                Return ResourceManager.GetString("P5389", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P539() As String
            Get
                Return ResourceManager.GetString("P539", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5390() As String
            Get
                Return ResourceManager.GetString("P5390", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5391() As String
            Get
                Return ResourceManager.GetString("P5391", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5392() As String
            Get
                Return ResourceManager.GetString("P5392", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5393() As String
            Get
                Return ResourceManager.GetString("P5393", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5394() As String
            Get
                Return ResourceManager.GetString("P5394", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5395() As String
            Get
                Return ResourceManager.GetString("P5395", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5396() As String
            Get
                Return ResourceManager.GetString("P5396", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5397() As String
            Get
                Return ResourceManager.GetString("P5397", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5398() As String
            Get
                Return ResourceManager.GetString("P5398", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5399() As String
            Get
                Return ResourceManager.GetString("P5399", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P54() As String
            Get
                Return ResourceManager.GetString("P54", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P540() As String
            Get
                Return ResourceManager.GetString("P540", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5400() As String
            Get
                Return ResourceManager.GetString("P5400", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5401() As String
            Get
                Return ResourceManager.GetString("P5401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5402() As String
            Get
                Return ResourceManager.GetString("P5402", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5403() As String
            Get
                Return ResourceManager.GetString("P5403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5404() As String
            Get
                Return ResourceManager.GetString("P5404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5405() As String
            Get
                Return ResourceManager.GetString("P5405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5406() As String
            Get
                Return ResourceManager.GetString("P5406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5407() As String
            Get
                Return ResourceManager.GetString("P5407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5408() As String
            Get
                Return ResourceManager.GetString("P5408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5409() As String
            Get
                Return ResourceManager.GetString("P5409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P541() As String
            Get
                Return ResourceManager.GetString("P541", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5410() As String
            Get
                Return ResourceManager.GetString("P5410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P5411() As String
            Get
                Return ResourceManager.GetString("P5411", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
