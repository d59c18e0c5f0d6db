Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  <cite>Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.</cite>.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  ResourceManager-Instanz gibt, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PelveDex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Checked() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Checked", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die 11,Weiß;8,Hellblau;7,Aqua;6,Gelb;5,Hellgrün;3,Rosa;4,Hellgrau;9,Orange;10,Hellviolett;1,Braun;2,Dunkelgrau;14,Dunkelblau;15,Dunkelgrün;13,Dunkelviolett;12,Rot&apos; ähnelt.
        '''</summary>
        Friend ReadOnly Property DefColors() As String
            Get
                Return ResourceManager.GetString("DefColors", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die AT|*|Semesterferien Wien|09.02.2015 - 13.02.2015
        '''AT|*|Semesterferien Niederösterreich|09.02.2015 - 13.02.2015
        '''AT|*|Osterferien Wien|30.03.2015 - 10.04.2015
        '''AT|*|Osterferien Niederösterreich|30.03.2015 - 10.04.2015
        '''AT|*|Osterferien Burgenland Kärnten Salzburg Steier [weitere Zeichen abgeschnitten]&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property Ferien_AT() As String
            Get
                Return ResourceManager.GetString("Ferien_AT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die CH|*|Sportferien|02.03. – 07.03.2014
        '''CH|*|Sportferien|01.03. – 07.03.2015
        '''CH|*|Sportferien|06.03. – 12.03.2016
        '''CH|*|Sportferien|04.03. – 10.03.2017
        '''CH|*|Sportferien|03.03. – 09.03.2018
        '''CH|*|Sportferien|02.03. – 08.03.2019
        '''CH|*|Sportferien|07.03. – 14.03.2020
        '''CH|*|Sportferien|06.03. – 13.03.2021
        '''CH|*|Sportferien|05.03. – 12.03.2022
        '''CH|*|Sportferien|04.03. – 11.03.2 [weitere Zeichen abgeschnitten]&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property Ferien_CH() As String
            Get
                Return ResourceManager.GetString("Ferien_CH", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die DE|*|Osterferien|29.03.2013 - 01.04.2013
        '''DE|*|Ewig|01.01.1000 - 31.12.3000
        '''DE|*|Pfingstferien|20.05.2013 - 01.06.2013
        '''DE|*|Sommerferien|29.05.2013 - 09.08.2013
        '''DE|*|Herbstferien|07.10.2013 - 19.10.2013
        '''DE|*|Weihnachtsferien|21.12.2013 - 06.01.2014
        '''DE|*|Osterferien|14.04.2014 - 26.04.2014
        '''DE|*|Pfingstferien|19.05.2014 - 23.05.2014
        '''DE|*|Pfingstferien|10.06.2014 - [weitere Zeichen abgeschnitten]&quot; ähnelt.
        '''</summary>
        Friend ReadOnly Property Ferien_DE() As String
            Get
                Return ResourceManager.GetString("Ferien_DE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Unchecked() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unchecked", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
