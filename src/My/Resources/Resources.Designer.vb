Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("File_Checksum_Utility.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property LanguageResources() As String
            Get
                Return ResourceManager.GetString("LanguageResources", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr1() As String
            Get
                Return ResourceManager.GetString("MsgErr1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr10() As String
            Get
                Return ResourceManager.GetString("MsgErr10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr11() As String
            Get
                Return ResourceManager.GetString("MsgErr11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr12() As String
            Get
                Return ResourceManager.GetString("MsgErr12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr13() As String
            Get
                Return ResourceManager.GetString("MsgErr13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr14() As String
            Get
                Return ResourceManager.GetString("MsgErr14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr2() As String
            Get
                Return ResourceManager.GetString("MsgErr2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr3() As String
            Get
                Return ResourceManager.GetString("MsgErr3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr4() As String
            Get
                Return ResourceManager.GetString("MsgErr4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr5() As String
            Get
                Return ResourceManager.GetString("MsgErr5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr6() As String
            Get
                Return ResourceManager.GetString("MsgErr6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr7() As String
            Get
                Return ResourceManager.GetString("MsgErr7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr8() As String
            Get
                Return ResourceManager.GetString("MsgErr8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgErr9() As String
            Get
                Return ResourceManager.GetString("MsgErr9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgFalse() As String
            Get
                Return ResourceManager.GetString("MsgFalse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgInfo1() As String
            Get
                Return ResourceManager.GetString("MsgInfo1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgInfo2() As String
            Get
                Return ResourceManager.GetString("MsgInfo2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgInfo3() As String
            Get
                Return ResourceManager.GetString("MsgInfo3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgInfo4() As String
            Get
                Return ResourceManager.GetString("MsgInfo4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgInfo5() As String
            Get
                Return ResourceManager.GetString("MsgInfo5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel1() As String
            Get
                Return ResourceManager.GetString("MsgLabel1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel10() As String
            Get
                Return ResourceManager.GetString("MsgLabel10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel11() As String
            Get
                Return ResourceManager.GetString("MsgLabel11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel12() As String
            Get
                Return ResourceManager.GetString("MsgLabel12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel13() As String
            Get
                Return ResourceManager.GetString("MsgLabel13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel14() As String
            Get
                Return ResourceManager.GetString("MsgLabel14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel15() As String
            Get
                Return ResourceManager.GetString("MsgLabel15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel16() As String
            Get
                Return ResourceManager.GetString("MsgLabel16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel17() As String
            Get
                Return ResourceManager.GetString("MsgLabel17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel18() As String
            Get
                Return ResourceManager.GetString("MsgLabel18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel19() As String
            Get
                Return ResourceManager.GetString("MsgLabel19", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel2() As String
            Get
                Return ResourceManager.GetString("MsgLabel2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel20() As String
            Get
                Return ResourceManager.GetString("MsgLabel20", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel21() As String
            Get
                Return ResourceManager.GetString("MsgLabel21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel22() As String
            Get
                Return ResourceManager.GetString("MsgLabel22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel23() As String
            Get
                Return ResourceManager.GetString("MsgLabel23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel24() As String
            Get
                Return ResourceManager.GetString("MsgLabel24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel25() As String
            Get
                Return ResourceManager.GetString("MsgLabel25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel26() As String
            Get
                Return ResourceManager.GetString("MsgLabel26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel27() As String
            Get
                Return ResourceManager.GetString("MsgLabel27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel28() As String
            Get
                Return ResourceManager.GetString("MsgLabel28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel29() As String
            Get
                Return ResourceManager.GetString("MsgLabel29", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel3() As String
            Get
                Return ResourceManager.GetString("MsgLabel3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel30() As String
            Get
                Return ResourceManager.GetString("MsgLabel30", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel31() As String
            Get
                Return ResourceManager.GetString("MsgLabel31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel32() As String
            Get
                Return ResourceManager.GetString("MsgLabel32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel33() As String
            Get
                Return ResourceManager.GetString("MsgLabel33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel34() As String
            Get
                Return ResourceManager.GetString("MsgLabel34", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel35() As String
            Get
                Return ResourceManager.GetString("MsgLabel35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel36() As String
            Get
                Return ResourceManager.GetString("MsgLabel36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel37() As String
            Get
                Return ResourceManager.GetString("MsgLabel37", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel38() As String
            Get
                Return ResourceManager.GetString("MsgLabel38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel39() As String
            Get
                Return ResourceManager.GetString("MsgLabel39", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel4() As String
            Get
                Return ResourceManager.GetString("MsgLabel4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel40() As String
            Get
                Return ResourceManager.GetString("MsgLabel40", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel41() As String
            Get
                Return ResourceManager.GetString("MsgLabel41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel42() As String
            Get
                Return ResourceManager.GetString("MsgLabel42", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel43() As String
            Get
                Return ResourceManager.GetString("MsgLabel43", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel44() As String
            Get
                Return ResourceManager.GetString("MsgLabel44", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel45() As String
            Get
                Return ResourceManager.GetString("MsgLabel45", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel46() As String
            Get
                Return ResourceManager.GetString("MsgLabel46", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel47() As String
            Get
                Return ResourceManager.GetString("MsgLabel47", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel48() As String
            Get
                Return ResourceManager.GetString("MsgLabel48", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel5() As String
            Get
                Return ResourceManager.GetString("MsgLabel5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel6() As String
            Get
                Return ResourceManager.GetString("MsgLabel6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel7() As String
            Get
                Return ResourceManager.GetString("MsgLabel7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel8() As String
            Get
                Return ResourceManager.GetString("MsgLabel8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgLabel9() As String
            Get
                Return ResourceManager.GetString("MsgLabel9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgTrue() As String
            Get
                Return ResourceManager.GetString("MsgTrue", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
