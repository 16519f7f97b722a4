Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Een geborgen resourceklasse ter ondersteuning van z'n oplossing voor het vertalen van gematerialiseerde tekenreeksen.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Retourneert de in de cache opgeslagen ResourceManager-instantie die door deze klasse wordt gebruikt.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SDC.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overschrijft de huidige thread-eigenschap CurrentUICulture voor alle
        '''  resource-toewijzingen met behulp van deze geborgen resourceklasse.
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
        
        Friend ReadOnly Property _0000EN() As String
            Get
                Return ResourceManager.GetString("0000EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0000NL() As String
            Get
                Return ResourceManager.GetString("0000NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0001EN() As String
            Get
                Return ResourceManager.GetString("0001EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0001NL() As String
            Get
                Return ResourceManager.GetString("0001NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0002EN() As String
            Get
                Return ResourceManager.GetString("0002EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0002NL() As String
            Get
                Return ResourceManager.GetString("0002NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0003EN() As String
            Get
                Return ResourceManager.GetString("0003EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0003NL() As String
            Get
                Return ResourceManager.GetString("0003NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0004EN() As String
            Get
                Return ResourceManager.GetString("0004EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0004NL() As String
            Get
                Return ResourceManager.GetString("0004NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0005EN() As String
            Get
                Return ResourceManager.GetString("0005EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0005NL() As String
            Get
                Return ResourceManager.GetString("0005NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0006EN() As String
            Get
                Return ResourceManager.GetString("0006EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0006NL() As String
            Get
                Return ResourceManager.GetString("0006NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0007EN() As String
            Get
                Return ResourceManager.GetString("0007EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0007NL() As String
            Get
                Return ResourceManager.GetString("0007NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0008EN() As String
            Get
                Return ResourceManager.GetString("0008EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0008NL() As String
            Get
                Return ResourceManager.GetString("0008NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0009EN() As String
            Get
                Return ResourceManager.GetString("0009EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0009NL() As String
            Get
                Return ResourceManager.GetString("0009NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0010EN() As String
            Get
                Return ResourceManager.GetString("0010EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0010NL() As String
            Get
                Return ResourceManager.GetString("0010NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0011EN() As String
            Get
                Return ResourceManager.GetString("0011EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0011NL() As String
            Get
                Return ResourceManager.GetString("0011NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0012EN() As String
            Get
                Return ResourceManager.GetString("0012EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0012NL() As String
            Get
                Return ResourceManager.GetString("0012NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0013EN() As String
            Get
                Return ResourceManager.GetString("0013EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0013NL() As String
            Get
                Return ResourceManager.GetString("0013NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0014EN() As String
            Get
                Return ResourceManager.GetString("0014EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0014NL() As String
            Get
                Return ResourceManager.GetString("0014NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0015EN() As String
            Get
                Return ResourceManager.GetString("0015EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0015NL() As String
            Get
                Return ResourceManager.GetString("0015NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0016EN() As String
            Get
                Return ResourceManager.GetString("0016EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0016NL() As String
            Get
                Return ResourceManager.GetString("0016NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0017EN() As String
            Get
                Return ResourceManager.GetString("0017EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0017NL() As String
            Get
                Return ResourceManager.GetString("0017NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0018EN() As String
            Get
                Return ResourceManager.GetString("0018EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0018NL() As String
            Get
                Return ResourceManager.GetString("0018NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0019EN() As String
            Get
                Return ResourceManager.GetString("0019EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0019NL() As String
            Get
                Return ResourceManager.GetString("0019NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0020EN() As String
            Get
                Return ResourceManager.GetString("0020EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0020NL() As String
            Get
                Return ResourceManager.GetString("0020NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0021EN() As String
            Get
                Return ResourceManager.GetString("0021EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0021NL() As String
            Get
                Return ResourceManager.GetString("0021NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0022EN() As String
            Get
                Return ResourceManager.GetString("0022EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0022NL() As String
            Get
                Return ResourceManager.GetString("0022NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0023EN() As String
            Get
                Return ResourceManager.GetString("0023EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0023NL() As String
            Get
                Return ResourceManager.GetString("0023NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0026EN() As String
            Get
                Return ResourceManager.GetString("0026EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0026NL() As String
            Get
                Return ResourceManager.GetString("0026NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0027EN() As String
            Get
                Return ResourceManager.GetString("0027EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0027NL() As String
            Get
                Return ResourceManager.GetString("0027NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0028EN() As String
            Get
                Return ResourceManager.GetString("0028EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0028NL() As String
            Get
                Return ResourceManager.GetString("0028NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0029EN() As String
            Get
                Return ResourceManager.GetString("0029EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0029NL() As String
            Get
                Return ResourceManager.GetString("0029NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0030EN() As String
            Get
                Return ResourceManager.GetString("0030EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0030NL() As String
            Get
                Return ResourceManager.GetString("0030NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0031EN() As String
            Get
                Return ResourceManager.GetString("0031EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0031NL() As String
            Get
                Return ResourceManager.GetString("0031NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0032EN() As String
            Get
                Return ResourceManager.GetString("0032EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0032NL() As String
            Get
                Return ResourceManager.GetString("0032NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0033EN() As String
            Get
                Return ResourceManager.GetString("0033EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0033NL() As String
            Get
                Return ResourceManager.GetString("0033NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0034EN() As String
            Get
                Return ResourceManager.GetString("0034EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0034NL() As String
            Get
                Return ResourceManager.GetString("0034NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0035EN() As String
            Get
                Return ResourceManager.GetString("0035EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0035NL() As String
            Get
                Return ResourceManager.GetString("0035NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0036EN() As String
            Get
                Return ResourceManager.GetString("0036EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0036NL() As String
            Get
                Return ResourceManager.GetString("0036NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0037EN() As String
            Get
                Return ResourceManager.GetString("0037EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0037NL() As String
            Get
                Return ResourceManager.GetString("0037NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0038EN() As String
            Get
                Return ResourceManager.GetString("0038EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0038NL() As String
            Get
                Return ResourceManager.GetString("0038NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0039EN() As String
            Get
                Return ResourceManager.GetString("0039EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0039NL() As String
            Get
                Return ResourceManager.GetString("0039NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0040EN() As String
            Get
                Return ResourceManager.GetString("0040EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0040NL() As String
            Get
                Return ResourceManager.GetString("0040NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0041EN() As String
            Get
                Return ResourceManager.GetString("0041EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0041NL() As String
            Get
                Return ResourceManager.GetString("0041NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0042EN() As String
            Get
                Return ResourceManager.GetString("0042EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0042NL() As String
            Get
                Return ResourceManager.GetString("0042NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0043EN() As String
            Get
                Return ResourceManager.GetString("0043EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0043NL() As String
            Get
                Return ResourceManager.GetString("0043NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0047EN() As String
            Get
                Return ResourceManager.GetString("0047EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0047NL() As String
            Get
                Return ResourceManager.GetString("0047NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0048EN() As String
            Get
                Return ResourceManager.GetString("0048EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0048NL() As String
            Get
                Return ResourceManager.GetString("0048NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0049EN() As String
            Get
                Return ResourceManager.GetString("0049EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0049NL() As String
            Get
                Return ResourceManager.GetString("0049NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0050EN() As String
            Get
                Return ResourceManager.GetString("0050EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0050NL() As String
            Get
                Return ResourceManager.GetString("0050NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0051EN() As String
            Get
                Return ResourceManager.GetString("0051EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0051NL() As String
            Get
                Return ResourceManager.GetString("0051NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0052EN() As String
            Get
                Return ResourceManager.GetString("0052EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0052NL() As String
            Get
                Return ResourceManager.GetString("0052NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0053EN() As String
            Get
                Return ResourceManager.GetString("0053EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0053NL() As String
            Get
                Return ResourceManager.GetString("0053NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0054EN() As String
            Get
                Return ResourceManager.GetString("0054EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0054NL() As String
            Get
                Return ResourceManager.GetString("0054NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0055EN() As String
            Get
                Return ResourceManager.GetString("0055EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0055NL() As String
            Get
                Return ResourceManager.GetString("0055NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0056EN() As String
            Get
                Return ResourceManager.GetString("0056EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0056NL() As String
            Get
                Return ResourceManager.GetString("0056NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0057EN() As String
            Get
                Return ResourceManager.GetString("0057EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0057NL() As String
            Get
                Return ResourceManager.GetString("0057NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0061EN() As String
            Get
                Return ResourceManager.GetString("0061EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0061NL() As String
            Get
                Return ResourceManager.GetString("0061NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0062EN() As String
            Get
                Return ResourceManager.GetString("0062EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0062NL() As String
            Get
                Return ResourceManager.GetString("0062NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0063EN() As String
            Get
                Return ResourceManager.GetString("0063EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0063NL() As String
            Get
                Return ResourceManager.GetString("0063NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0064EN() As String
            Get
                Return ResourceManager.GetString("0064EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0064NL() As String
            Get
                Return ResourceManager.GetString("0064NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0065EN() As String
            Get
                Return ResourceManager.GetString("0065EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0065NL() As String
            Get
                Return ResourceManager.GetString("0065NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0066EN() As String
            Get
                Return ResourceManager.GetString("0066EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0066NL() As String
            Get
                Return ResourceManager.GetString("0066NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0067EN() As String
            Get
                Return ResourceManager.GetString("0067EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0067NL() As String
            Get
                Return ResourceManager.GetString("0067NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0068EN() As String
            Get
                Return ResourceManager.GetString("0068EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0068NL() As String
            Get
                Return ResourceManager.GetString("0068NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0069EN() As String
            Get
                Return ResourceManager.GetString("0069EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0069NL() As String
            Get
                Return ResourceManager.GetString("0069NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0070EN() As String
            Get
                Return ResourceManager.GetString("0070EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0070NL() As String
            Get
                Return ResourceManager.GetString("0070NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0071EN() As String
            Get
                Return ResourceManager.GetString("0071EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0071NL() As String
            Get
                Return ResourceManager.GetString("0071NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0072EN() As String
            Get
                Return ResourceManager.GetString("0072EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0072NL() As String
            Get
                Return ResourceManager.GetString("0072NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0073EN() As String
            Get
                Return ResourceManager.GetString("0073EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0073NL() As String
            Get
                Return ResourceManager.GetString("0073NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0074EN() As String
            Get
                Return ResourceManager.GetString("0074EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0074NL() As String
            Get
                Return ResourceManager.GetString("0074NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0075EN() As String
            Get
                Return ResourceManager.GetString("0075EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0075NL() As String
            Get
                Return ResourceManager.GetString("0075NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0076EN() As String
            Get
                Return ResourceManager.GetString("0076EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0076NL() As String
            Get
                Return ResourceManager.GetString("0076NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0077EN() As String
            Get
                Return ResourceManager.GetString("0077EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0077NL() As String
            Get
                Return ResourceManager.GetString("0077NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0078EN() As String
            Get
                Return ResourceManager.GetString("0078EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0078NL() As String
            Get
                Return ResourceManager.GetString("0078NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0079EN() As String
            Get
                Return ResourceManager.GetString("0079EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0079NL() As String
            Get
                Return ResourceManager.GetString("0079NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0080EN() As String
            Get
                Return ResourceManager.GetString("0080EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0080NL() As String
            Get
                Return ResourceManager.GetString("0080NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0081EN() As String
            Get
                Return ResourceManager.GetString("0081EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0081NL() As String
            Get
                Return ResourceManager.GetString("0081NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0082EN() As String
            Get
                Return ResourceManager.GetString("0082EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0082NL() As String
            Get
                Return ResourceManager.GetString("0082NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0083EN() As String
            Get
                Return ResourceManager.GetString("0083EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0083NL() As String
            Get
                Return ResourceManager.GetString("0083NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0084EN() As String
            Get
                Return ResourceManager.GetString("0084EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0084NL() As String
            Get
                Return ResourceManager.GetString("0084NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0085EN() As String
            Get
                Return ResourceManager.GetString("0085EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0085NL() As String
            Get
                Return ResourceManager.GetString("0085NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0086EN() As String
            Get
                Return ResourceManager.GetString("0086EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0086NL() As String
            Get
                Return ResourceManager.GetString("0086NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0087EN() As String
            Get
                Return ResourceManager.GetString("0087EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0087NL() As String
            Get
                Return ResourceManager.GetString("0087NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0088EN() As String
            Get
                Return ResourceManager.GetString("0088EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0088NL() As String
            Get
                Return ResourceManager.GetString("0088NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0089EN() As String
            Get
                Return ResourceManager.GetString("0089EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0089NL() As String
            Get
                Return ResourceManager.GetString("0089NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0090EN() As String
            Get
                Return ResourceManager.GetString("0090EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0090NL() As String
            Get
                Return ResourceManager.GetString("0090NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0091EN() As String
            Get
                Return ResourceManager.GetString("0091EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0091NL() As String
            Get
                Return ResourceManager.GetString("0091NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0092EN() As String
            Get
                Return ResourceManager.GetString("0092EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0092NL() As String
            Get
                Return ResourceManager.GetString("0092NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0093EN() As String
            Get
                Return ResourceManager.GetString("0093EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0093NL() As String
            Get
                Return ResourceManager.GetString("0093NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0094EN() As String
            Get
                Return ResourceManager.GetString("0094EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0094NL() As String
            Get
                Return ResourceManager.GetString("0094NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0095EN() As String
            Get
                Return ResourceManager.GetString("0095EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0095NL() As String
            Get
                Return ResourceManager.GetString("0095NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0100EN() As String
            Get
                Return ResourceManager.GetString("0100EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0100NL() As String
            Get
                Return ResourceManager.GetString("0100NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0101EN() As String
            Get
                Return ResourceManager.GetString("0101EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0101NL() As String
            Get
                Return ResourceManager.GetString("0101NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0102EN() As String
            Get
                Return ResourceManager.GetString("0102EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0102NL() As String
            Get
                Return ResourceManager.GetString("0102NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0103EN() As String
            Get
                Return ResourceManager.GetString("0103EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0103NL() As String
            Get
                Return ResourceManager.GetString("0103NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0104EN() As String
            Get
                Return ResourceManager.GetString("0104EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0104NL() As String
            Get
                Return ResourceManager.GetString("0104NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0105EN() As String
            Get
                Return ResourceManager.GetString("0105EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0105NL() As String
            Get
                Return ResourceManager.GetString("0105NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0106EN() As String
            Get
                Return ResourceManager.GetString("0106EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0106NL() As String
            Get
                Return ResourceManager.GetString("0106NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0107EN() As String
            Get
                Return ResourceManager.GetString("0107EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0107NL() As String
            Get
                Return ResourceManager.GetString("0107NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0108EN() As String
            Get
                Return ResourceManager.GetString("0108EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0108NL() As String
            Get
                Return ResourceManager.GetString("0108NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0109EN() As String
            Get
                Return ResourceManager.GetString("0109EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0109NL() As String
            Get
                Return ResourceManager.GetString("0109NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0110EN() As String
            Get
                Return ResourceManager.GetString("0110EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0110Nl() As String
            Get
                Return ResourceManager.GetString("0110Nl", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0111EN() As String
            Get
                Return ResourceManager.GetString("0111EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0111NL() As String
            Get
                Return ResourceManager.GetString("0111NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0112EN() As String
            Get
                Return ResourceManager.GetString("0112EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0112NL() As String
            Get
                Return ResourceManager.GetString("0112NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0113EN() As String
            Get
                Return ResourceManager.GetString("0113EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0113NL() As String
            Get
                Return ResourceManager.GetString("0113NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0114EN() As String
            Get
                Return ResourceManager.GetString("0114EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0114NL() As String
            Get
                Return ResourceManager.GetString("0114NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0115EN() As String
            Get
                Return ResourceManager.GetString("0115EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0115NL() As String
            Get
                Return ResourceManager.GetString("0115NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0116EN() As String
            Get
                Return ResourceManager.GetString("0116EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0116NL() As String
            Get
                Return ResourceManager.GetString("0116NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0117EN() As String
            Get
                Return ResourceManager.GetString("0117EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0117NL() As String
            Get
                Return ResourceManager.GetString("0117NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0118EN() As String
            Get
                Return ResourceManager.GetString("0118EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0118NL() As String
            Get
                Return ResourceManager.GetString("0118NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0119EN() As String
            Get
                Return ResourceManager.GetString("0119EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0119NL() As String
            Get
                Return ResourceManager.GetString("0119NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0120EN() As String
            Get
                Return ResourceManager.GetString("0120EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0120NL() As String
            Get
                Return ResourceManager.GetString("0120NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0121EN() As String
            Get
                Return ResourceManager.GetString("0121EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0121NL() As String
            Get
                Return ResourceManager.GetString("0121NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0122EN() As String
            Get
                Return ResourceManager.GetString("0122EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0122NL() As String
            Get
                Return ResourceManager.GetString("0122NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0123EN() As String
            Get
                Return ResourceManager.GetString("0123EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0123NL() As String
            Get
                Return ResourceManager.GetString("0123NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0124EN() As String
            Get
                Return ResourceManager.GetString("0124EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0124NL() As String
            Get
                Return ResourceManager.GetString("0124NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0125EN() As String
            Get
                Return ResourceManager.GetString("0125EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0125NL() As String
            Get
                Return ResourceManager.GetString("0125NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0126EN() As String
            Get
                Return ResourceManager.GetString("0126EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0126NL() As String
            Get
                Return ResourceManager.GetString("0126NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0127EN() As String
            Get
                Return ResourceManager.GetString("0127EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0127NL() As String
            Get
                Return ResourceManager.GetString("0127NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0128EN() As String
            Get
                Return ResourceManager.GetString("0128EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0128NL() As String
            Get
                Return ResourceManager.GetString("0128NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0129EN() As String
            Get
                Return ResourceManager.GetString("0129EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0129NL() As String
            Get
                Return ResourceManager.GetString("0129NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0130EN() As String
            Get
                Return ResourceManager.GetString("0130EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0130NL() As String
            Get
                Return ResourceManager.GetString("0130NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0131EN() As String
            Get
                Return ResourceManager.GetString("0131EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0131NL() As String
            Get
                Return ResourceManager.GetString("0131NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0132EN() As String
            Get
                Return ResourceManager.GetString("0132EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0132NL() As String
            Get
                Return ResourceManager.GetString("0132NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0140EN() As String
            Get
                Return ResourceManager.GetString("0140EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0140NL() As String
            Get
                Return ResourceManager.GetString("0140NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0141EN() As String
            Get
                Return ResourceManager.GetString("0141EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0141NL() As String
            Get
                Return ResourceManager.GetString("0141NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0142EN() As String
            Get
                Return ResourceManager.GetString("0142EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0142NL() As String
            Get
                Return ResourceManager.GetString("0142NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0143EN() As String
            Get
                Return ResourceManager.GetString("0143EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0143NL() As String
            Get
                Return ResourceManager.GetString("0143NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0144EN() As String
            Get
                Return ResourceManager.GetString("0144EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0144NL() As String
            Get
                Return ResourceManager.GetString("0144NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0145EN() As String
            Get
                Return ResourceManager.GetString("0145EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0145NL() As String
            Get
                Return ResourceManager.GetString("0145NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0146EN() As String
            Get
                Return ResourceManager.GetString("0146EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0146NL() As String
            Get
                Return ResourceManager.GetString("0146NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0147EN() As String
            Get
                Return ResourceManager.GetString("0147EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0147NL() As String
            Get
                Return ResourceManager.GetString("0147NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0148EN() As String
            Get
                Return ResourceManager.GetString("0148EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0148NL() As String
            Get
                Return ResourceManager.GetString("0148NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0149EN() As String
            Get
                Return ResourceManager.GetString("0149EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0149NL() As String
            Get
                Return ResourceManager.GetString("0149NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0150EN() As String
            Get
                Return ResourceManager.GetString("0150EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0150NL() As String
            Get
                Return ResourceManager.GetString("0150NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0151EN() As String
            Get
                Return ResourceManager.GetString("0151EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0151NL() As String
            Get
                Return ResourceManager.GetString("0151NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0152EN() As String
            Get
                Return ResourceManager.GetString("0152EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0152NL() As String
            Get
                Return ResourceManager.GetString("0152NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0201EN() As String
            Get
                Return ResourceManager.GetString("0201EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0201NL() As String
            Get
                Return ResourceManager.GetString("0201NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0202EN() As String
            Get
                Return ResourceManager.GetString("0202EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0202NL() As String
            Get
                Return ResourceManager.GetString("0202NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0203EN() As String
            Get
                Return ResourceManager.GetString("0203EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0203NL() As String
            Get
                Return ResourceManager.GetString("0203NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0204EN() As String
            Get
                Return ResourceManager.GetString("0204EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0204NL() As String
            Get
                Return ResourceManager.GetString("0204NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0205EN() As String
            Get
                Return ResourceManager.GetString("0205EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0205NL() As String
            Get
                Return ResourceManager.GetString("0205NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0206EN() As String
            Get
                Return ResourceManager.GetString("0206EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0206NL() As String
            Get
                Return ResourceManager.GetString("0206NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0207EN() As String
            Get
                Return ResourceManager.GetString("0207EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0207NL() As String
            Get
                Return ResourceManager.GetString("0207NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0300EN() As String
            Get
                Return ResourceManager.GetString("0300EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0300NL() As String
            Get
                Return ResourceManager.GetString("0300NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0301EN() As String
            Get
                Return ResourceManager.GetString("0301EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0301NL() As String
            Get
                Return ResourceManager.GetString("0301NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0302EN() As String
            Get
                Return ResourceManager.GetString("0302EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0302NL() As String
            Get
                Return ResourceManager.GetString("0302NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0303EN() As String
            Get
                Return ResourceManager.GetString("0303EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0303NL() As String
            Get
                Return ResourceManager.GetString("0303NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0304EN() As String
            Get
                Return ResourceManager.GetString("0304EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0304NL() As String
            Get
                Return ResourceManager.GetString("0304NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0306EN() As String
            Get
                Return ResourceManager.GetString("0306EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0306NL() As String
            Get
                Return ResourceManager.GetString("0306NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0307EN() As String
            Get
                Return ResourceManager.GetString("0307EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0307NL() As String
            Get
                Return ResourceManager.GetString("0307NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0308EN() As String
            Get
                Return ResourceManager.GetString("0308EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0308NL() As String
            Get
                Return ResourceManager.GetString("0308NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0309EN() As String
            Get
                Return ResourceManager.GetString("0309EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0309NL() As String
            Get
                Return ResourceManager.GetString("0309NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0310EN() As String
            Get
                Return ResourceManager.GetString("0310EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0310NL() As String
            Get
                Return ResourceManager.GetString("0310NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0400EN() As String
            Get
                Return ResourceManager.GetString("0400EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0400NL() As String
            Get
                Return ResourceManager.GetString("0400NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0401EN() As String
            Get
                Return ResourceManager.GetString("0401EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0401NL() As String
            Get
                Return ResourceManager.GetString("0401NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0402EN() As String
            Get
                Return ResourceManager.GetString("0402EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0402NL() As String
            Get
                Return ResourceManager.GetString("0402NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0403EN() As String
            Get
                Return ResourceManager.GetString("0403EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0403NL() As String
            Get
                Return ResourceManager.GetString("0403NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0404EN() As String
            Get
                Return ResourceManager.GetString("0404EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0404NL() As String
            Get
                Return ResourceManager.GetString("0404NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0405EN() As String
            Get
                Return ResourceManager.GetString("0405EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0405NL() As String
            Get
                Return ResourceManager.GetString("0405NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0406EN() As String
            Get
                Return ResourceManager.GetString("0406EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0406NL() As String
            Get
                Return ResourceManager.GetString("0406NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0407EN() As String
            Get
                Return ResourceManager.GetString("0407EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0407NL() As String
            Get
                Return ResourceManager.GetString("0407NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0408EN() As String
            Get
                Return ResourceManager.GetString("0408EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0408NL() As String
            Get
                Return ResourceManager.GetString("0408NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0409EN() As String
            Get
                Return ResourceManager.GetString("0409EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0409NL() As String
            Get
                Return ResourceManager.GetString("0409NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0410EN() As String
            Get
                Return ResourceManager.GetString("0410EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0410NL() As String
            Get
                Return ResourceManager.GetString("0410NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0411EN() As String
            Get
                Return ResourceManager.GetString("0411EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0411NL() As String
            Get
                Return ResourceManager.GetString("0411NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0412EN() As String
            Get
                Return ResourceManager.GetString("0412EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0412NL() As String
            Get
                Return ResourceManager.GetString("0412NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0413EN() As String
            Get
                Return ResourceManager.GetString("0413EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0413NL() As String
            Get
                Return ResourceManager.GetString("0413NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0414EN() As String
            Get
                Return ResourceManager.GetString("0414EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0414NL() As String
            Get
                Return ResourceManager.GetString("0414NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0415EN() As String
            Get
                Return ResourceManager.GetString("0415EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0415NL() As String
            Get
                Return ResourceManager.GetString("0415NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0416EN() As String
            Get
                Return ResourceManager.GetString("0416EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0416NL() As String
            Get
                Return ResourceManager.GetString("0416NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0417EN() As String
            Get
                Return ResourceManager.GetString("0417EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0417NL() As String
            Get
                Return ResourceManager.GetString("0417NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0418EN() As String
            Get
                Return ResourceManager.GetString("0418EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0418NL() As String
            Get
                Return ResourceManager.GetString("0418NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0419EN() As String
            Get
                Return ResourceManager.GetString("0419EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0419NL() As String
            Get
                Return ResourceManager.GetString("0419NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0420EN() As String
            Get
                Return ResourceManager.GetString("0420EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0420NL() As String
            Get
                Return ResourceManager.GetString("0420NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0421EN() As String
            Get
                Return ResourceManager.GetString("0421EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0421NL() As String
            Get
                Return ResourceManager.GetString("0421NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0422EN() As String
            Get
                Return ResourceManager.GetString("0422EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0422NL() As String
            Get
                Return ResourceManager.GetString("0422NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0423EN() As String
            Get
                Return ResourceManager.GetString("0423EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0423NL() As String
            Get
                Return ResourceManager.GetString("0423NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0424EN() As String
            Get
                Return ResourceManager.GetString("0424EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0424NL() As String
            Get
                Return ResourceManager.GetString("0424NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0425EN() As String
            Get
                Return ResourceManager.GetString("0425EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0425NL() As String
            Get
                Return ResourceManager.GetString("0425NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0426EN() As String
            Get
                Return ResourceManager.GetString("0426EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0426NL() As String
            Get
                Return ResourceManager.GetString("0426NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0427EN() As String
            Get
                Return ResourceManager.GetString("0427EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0427NL() As String
            Get
                Return ResourceManager.GetString("0427NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0428EN() As String
            Get
                Return ResourceManager.GetString("0428EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0428NL() As String
            Get
                Return ResourceManager.GetString("0428NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0429EN() As String
            Get
                Return ResourceManager.GetString("0429EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0429NL() As String
            Get
                Return ResourceManager.GetString("0429NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0430EN() As String
            Get
                Return ResourceManager.GetString("0430EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0430NL() As String
            Get
                Return ResourceManager.GetString("0430NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0500EN() As String
            Get
                Return ResourceManager.GetString("0500EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0500NL() As String
            Get
                Return ResourceManager.GetString("0500NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0501EN() As String
            Get
                Return ResourceManager.GetString("0501EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0501NL() As String
            Get
                Return ResourceManager.GetString("0501NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0502EN() As String
            Get
                Return ResourceManager.GetString("0502EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0502NL() As String
            Get
                Return ResourceManager.GetString("0502NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0503EN() As String
            Get
                Return ResourceManager.GetString("0503EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0503NL() As String
            Get
                Return ResourceManager.GetString("0503NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0510EN() As String
            Get
                Return ResourceManager.GetString("0510EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0510NL() As String
            Get
                Return ResourceManager.GetString("0510NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0511EN() As String
            Get
                Return ResourceManager.GetString("0511EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0511NL() As String
            Get
                Return ResourceManager.GetString("0511NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0512EN() As String
            Get
                Return ResourceManager.GetString("0512EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0512NL() As String
            Get
                Return ResourceManager.GetString("0512NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0600EN() As String
            Get
                Return ResourceManager.GetString("0600EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0600NL() As String
            Get
                Return ResourceManager.GetString("0600NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0601EN() As String
            Get
                Return ResourceManager.GetString("0601EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0601NL() As String
            Get
                Return ResourceManager.GetString("0601NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0602EN() As String
            Get
                Return ResourceManager.GetString("0602EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0602NL() As String
            Get
                Return ResourceManager.GetString("0602NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0603EN() As String
            Get
                Return ResourceManager.GetString("0603EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0603NL() As String
            Get
                Return ResourceManager.GetString("0603NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0604EN() As String
            Get
                Return ResourceManager.GetString("0604EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0604NL() As String
            Get
                Return ResourceManager.GetString("0604NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0605EN() As String
            Get
                Return ResourceManager.GetString("0605EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0605NL() As String
            Get
                Return ResourceManager.GetString("0605NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0606EN() As String
            Get
                Return ResourceManager.GetString("0606EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0606NL() As String
            Get
                Return ResourceManager.GetString("0606NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0607EN() As String
            Get
                Return ResourceManager.GetString("0607EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0607NL() As String
            Get
                Return ResourceManager.GetString("0607NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0608EN() As String
            Get
                Return ResourceManager.GetString("0608EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0608NL() As String
            Get
                Return ResourceManager.GetString("0608NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0609EN() As String
            Get
                Return ResourceManager.GetString("0609EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0609NL() As String
            Get
                Return ResourceManager.GetString("0609NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0610EN() As String
            Get
                Return ResourceManager.GetString("0610EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0610NL() As String
            Get
                Return ResourceManager.GetString("0610NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0611EN() As String
            Get
                Return ResourceManager.GetString("0611EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0611NL() As String
            Get
                Return ResourceManager.GetString("0611NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0612EN() As String
            Get
                Return ResourceManager.GetString("0612EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0612NL() As String
            Get
                Return ResourceManager.GetString("0612NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0613EN() As String
            Get
                Return ResourceManager.GetString("0613EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0613NL() As String
            Get
                Return ResourceManager.GetString("0613NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0614EN() As String
            Get
                Return ResourceManager.GetString("0614EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0614NL() As String
            Get
                Return ResourceManager.GetString("0614NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0701EN() As String
            Get
                Return ResourceManager.GetString("0701EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0701NL() As String
            Get
                Return ResourceManager.GetString("0701NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0702EN() As String
            Get
                Return ResourceManager.GetString("0702EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0702NL() As String
            Get
                Return ResourceManager.GetString("0702NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0703EN() As String
            Get
                Return ResourceManager.GetString("0703EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0703NL() As String
            Get
                Return ResourceManager.GetString("0703NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0704EN() As String
            Get
                Return ResourceManager.GetString("0704EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0704NL() As String
            Get
                Return ResourceManager.GetString("0704NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0705EN() As String
            Get
                Return ResourceManager.GetString("0705EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0705NL() As String
            Get
                Return ResourceManager.GetString("0705NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0706EN() As String
            Get
                Return ResourceManager.GetString("0706EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0706NL() As String
            Get
                Return ResourceManager.GetString("0706NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0707EN() As String
            Get
                Return ResourceManager.GetString("0707EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0707NL() As String
            Get
                Return ResourceManager.GetString("0707NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0708EN() As String
            Get
                Return ResourceManager.GetString("0708EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0708NL() As String
            Get
                Return ResourceManager.GetString("0708NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0709EN() As String
            Get
                Return ResourceManager.GetString("0709EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0709NL() As String
            Get
                Return ResourceManager.GetString("0709NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0710EN() As String
            Get
                Return ResourceManager.GetString("0710EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0710NL() As String
            Get
                Return ResourceManager.GetString("0710NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0801EN() As String
            Get
                Return ResourceManager.GetString("0801EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0801NL() As String
            Get
                Return ResourceManager.GetString("0801NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0802EN() As String
            Get
                Return ResourceManager.GetString("0802EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0802NL() As String
            Get
                Return ResourceManager.GetString("0802NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0803EN() As String
            Get
                Return ResourceManager.GetString("0803EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0803NL() As String
            Get
                Return ResourceManager.GetString("0803NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0804EN() As String
            Get
                Return ResourceManager.GetString("0804EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0804NL() As String
            Get
                Return ResourceManager.GetString("0804NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0805EN() As String
            Get
                Return ResourceManager.GetString("0805EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0805NL() As String
            Get
                Return ResourceManager.GetString("0805NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0806EN() As String
            Get
                Return ResourceManager.GetString("0806EN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _0806NL() As String
            Get
                Return ResourceManager.GetString("0806NL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property App() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("App", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
