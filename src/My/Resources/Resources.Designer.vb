Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("_4eClassCreator.Resources", GetType(Resources).Assembly)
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
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html PUBLIC &quot;-//W3C//DTD XHTML 1.0 Transitional//EN&quot; &quot;http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd&quot;&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''&lt;head&gt;
        '''  &lt;meta http-equiv=&quot;Content-Type&quot; content=&quot;text/html; charset=iso-8859-1&quot; /&gt;
        '''  &lt;title&gt; [%resource_type%] : [%power_name%] &lt;/title&gt; 
        '''&lt;/head&gt;
        '''    
        '''&lt;body style=&quot;width:[%width%];float:left;margin-right:15px; border-style:double;text-align:center&quot;&gt;
        '''[%boxtemplate_html%]
        '''&lt;/body&gt;
        '''&lt;/htm [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property attacktemplate_html() As String
            Get
                Return ResourceManager.GetString("attacktemplate_html", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;table style=&quot;width: 100%; background-image: url([%background-image%]);background-repeat:no-repeat;font-size:12px;padding:2px;padding-left:2px;padding-right:2px;border-style: inset;border-width: thin;&quot;&gt;
        '''  &lt;tr style=&quot;color:[%type_line_color%]&quot;&gt; 
        '''    &lt;td style=&quot;white-space:nowrap&quot;&gt;&lt;H style=&quot;font-size:12px&quot;&gt;[%resource_type%]&lt;/H&gt; : [%power_name%]&lt;/td&gt;  
        '''    &lt;td style=&quot;width:5px&quot;&gt;&lt;/td&gt;
        '''    &lt;td style=&quot;width:100%;text-align:right;white-space:nowrap&quot;&gt;[%keywords%]&lt;/td&gt; 
        '''    &lt;td style=&quot;wi [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property boxtemplate_html() As String
            Get
                Return ResourceManager.GetString("boxtemplate_html", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;style type=&quot;text/css&quot;&gt;
        '''  body{
        '''    font-size:12px;
        '''    border-width:thin;
        '''    text-align:left;
        '''    }
        '''&lt;/style&gt;.
        '''</summary>
        Friend ReadOnly Property class_css() As String
            Get
                Return ResourceManager.GetString("class_css", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html PUBLIC &quot;-//W3C//DTD XHTML 1.0 Transitional//EN&quot; &quot;http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd&quot;&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''  [%power_content%]
        '''&lt;/html&gt;.
        '''</summary>
        Friend ReadOnly Property classpowerstemplate() As String
            Get
                Return ResourceManager.GetString("classpowerstemplate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html PUBLIC &quot;-//W3C//DTD XHTML 1.0 Transitional//EN&quot; &quot;http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd&quot;&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''&lt;head&gt;
        '''&lt;meta http-equiv=&quot;Content-Type&quot; content=&quot;text/html; charset=iso-8859-1&quot; /&gt;
        '''&lt;title&gt;[%title%]&lt;/title&gt;
        '''&lt;style type=&quot;text/css&quot;&gt;
        '''  [%class_css%]
        '''&lt;/style&gt;
        '''&lt;/head&gt;
        '''&lt;body&gt;
        '''    [%format_toc%]
        '''  &lt;div style=&quot;border-bottom-style:solid;border-width:thin&quot;&gt;&lt;h1 style=&quot;text-align:center&quot;&gt;[%firstname%] [%lastname%]&lt;/h1&gt;&lt;/div&gt;
        '''  &lt;p&gt;&lt;strong&gt; Race: &lt;/strong [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property classtemplate_html() As String
            Get
                Return ResourceManager.GetString("classtemplate_html", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to /* Power Stylesheet */
        '''  h1 {
        '''      font-size:30px;
        '''      margin-left: 10px;
        '''      margin-right: 10px;
        '''      margin-top:10px;
        '''      margin-bottom:0px;
        '''      color:black;
        '''      text-align:center;
        '''      }
        '''  body{
        '''    font-size:12px;
        '''      font-family:Arial, Helvetica, sans-serif;
        '''      color:black;
        '''      background-color:white;
        '''    }
        '''    
        '''  A:link {
        '''          color:#a17325;
        '''      }
        '''  A:visited {
        '''          color:#551a8b;
        '''      }
        '''  A:hover {
        '''      	  background:black;
        '''          color:#a17325;
        '''      }
        '''  A:active {
        '''          color:A20025;
        '''      } [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property power_css() As String
            Get
                Return ResourceManager.GetString("power_css", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;table style=&quot;width:100%;background-repeat:no-repeat;font-size:12px;padding:3px;border-style: inset;border-width:thin;border-color:[%border_color%]&quot;&gt;
        '''&lt;thead style=&quot;background-color:[%back_color%];background-image:[%background-image%]&quot;&gt;
        '''	&lt;tr style=&quot;color:[%type_line_color%]&quot;&gt; 
        '''	  &lt;th style=&quot;width:100%;white-space:nowrap&quot;&gt;[%power_name%]&lt;/th&gt;
        '''	  &lt;th style=&quot;width:10px&quot;&gt;&lt;/th&gt;
        '''	  &lt;th style=&quot;white-space:nowrap&quot;&gt;[%level_text%]&lt;/th&gt;  
        '''	&lt;/tr&gt;
        '''&lt;/thead] [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property powerboxtemplate() As String
            Get
                Return ResourceManager.GetString("powerboxtemplate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to /* Power Card Stylesheet */
        '''  .containWord {
        '''      white-space:nowrap;
        '''      }
        '''  body{
        '''      font-size:9px;
        '''      font-family:Arial, Helvetica, sans-serif;
        '''      color:black;
        '''      background-color:white;
        '''      border-style: double;
        '''      border-width:thick;
        '''      width:16cm;
        '''      height:9cm;
        '''      }
        '''  h1 {
        '''      font-size:12px;
        '''      border-width:thin;
        '''      color:White;
        '''      text-align:center;
        '''      }
        '''      
        '''  .title {
        '''      background: rgb(0, 32, 96);
        '''      font-size:18px;
        '''      padding:2px;
        '''      } [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property powercardtemplate_css() As String
            Get
                Return ResourceManager.GetString("powercardtemplate_css", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html PUBLIC &quot;-//W3C//DTD XHTML 1.0 Transitional//EN&quot; &quot;http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd&quot;&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''&lt;head&gt;
        '''&lt;meta http-equiv=&quot;Content-Type&quot; content=&quot;text/html; charset=iso-8859-1&quot; /&gt;
        '''&lt;meta name=&quot;generator&quot; content=&quot;4eClassCreator&quot; /&gt;
        '''&lt;title&gt;Power Compendium&lt;/title&gt;
        '''  [%colorprepare%]
        '''  [%power_style_sheet%]
        '''  [%powercardtemplate_css%]  
        '''&lt;/head&gt;
        '''&lt;body style=&quot;width:100%&quot;&gt;
        '''[% [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property powercardtemplate_html() As String
            Get
                Return ResourceManager.GetString("powercardtemplate_html", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;!DOCTYPE html PUBLIC &quot;-//W3C//DTD XHTML 1.0 Transitional//EN&quot; &quot;http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd&quot;&gt;
        '''&lt;html xmlns=&quot;http://www.w3.org/1999/xhtml&quot;&gt;
        '''&lt;head&gt;
        '''&lt;meta http-equiv=&quot;Content-Type&quot; content=&quot;text/html; charset=iso-8859-1&quot; /&gt;
        '''&lt;meta name=&quot;generator&quot; content=&quot;4eClassCreator&quot; /&gt;
        '''&lt;title&gt;Power Compendium&lt;/title&gt;
        '''  [%colorprepare%]
        '''  [%power_style_sheet%]  
        '''&lt;/head&gt;
        '''&lt;body style=&quot;width:100%&quot;&gt;
        '''[%content%]
        '''&lt;/body&gt;
        '''&lt;/html&gt;
        '''.
        '''</summary>
        Friend ReadOnly Property powertemplate_html() As String
            Get
                Return ResourceManager.GetString("powertemplate_html", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;div class=&quot;containWord&quot; style=&quot;text-align:left&quot;&gt;
        '''[%textboxtemplate%]
        '''&lt;/div&gt;.
        '''</summary>
        Friend ReadOnly Property textattacktemplate() As String
            Get
                Return ResourceManager.GetString("textattacktemplate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;div class=&quot;containWord&quot; style=&quot;text-align:left&quot;&gt;
        '''    [%content%]
        '''&lt;/div&gt;.
        '''</summary>
        Friend ReadOnly Property textboxtemplate() As String
            Get
                Return ResourceManager.GetString("textboxtemplate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to &lt;div style=&quot;margin-bottom:5px&quot;&gt;&lt;strong styl=&quot;margin-left:5px&quot;&gt;[%heading%]&lt;/strong&gt; [%text%]&lt;/div&gt;.
        '''</summary>
        Friend ReadOnly Property texttemplate() As String
            Get
                Return ResourceManager.GetString("texttemplate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to a line break between the trained and the chosen skills.
        '''</summary>
        Friend ReadOnly Property classEol() As String
            Get
                Return ResourceManager.GetString("classEol", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the sentence giving how many class skills to choose.
        '''</summary>
        Friend ReadOnly Property classRCSkillsAllowedAuto() As String
            Get
                Return ResourceManager.GetString("classRCSkillsAllowedAuto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the count's placeholder in classRCSkillsAllowedAuto.
        '''</summary>
        Friend ReadOnly Property classRCSkillsAllowedAutoReplace() As String
            Get
                Return ResourceManager.GetString("classRCSkillsAllowedAutoReplace", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the class skills line.
        '''</summary>
        Friend ReadOnly Property classRCSkillsAutomatic() As String
            Get
                Return ResourceManager.GetString("classRCSkillsAutomatic", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the list's placeholder in classRCSkillsAutomatic.
        '''</summary>
        Friend ReadOnly Property classRCSkillsAutomaticReplace() As String
            Get
                Return ResourceManager.GetString("classRCSkillsAutomaticReplace", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the list's placeholder in classRCSkillsTrainedFormat.
        '''</summary>
        Friend ReadOnly Property classRCSkillsListReplace() As String
            Get
                Return ResourceManager.GetString("classRCSkillsListReplace", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the skills placeholder of the class template.
        '''</summary>
        Friend ReadOnly Property classRCSkillsReplace() As String
            Get
                Return ResourceManager.GetString("classRCSkillsReplace", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to the trained skills line.
        '''</summary>
        Friend ReadOnly Property classRCSkillsTrainedFormat() As String
            Get
                Return ResourceManager.GetString("classRCSkillsTrainedFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to and.
        '''</summary>
        Friend ReadOnly Property str_and() As String
            Get
                Return ResourceManager.GetString("str_and", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to or.
        '''</summary>
        Friend ReadOnly Property str_or() As String
            Get
                Return ResourceManager.GetString("str_or", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to None.
        '''</summary>
        Friend ReadOnly Property Str_None() As String
            Get
                Return ResourceManager.GetString("Str_None", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to None.
        '''</summary>
        Friend ReadOnly Property Str_NoneSelected() As String
            Get
                Return ResourceManager.GetString("Str_NoneSelected", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Primary Ability:.
        '''</summary>
        Friend ReadOnly Property Str_PrimaryAbility() As String
            Get
                Return ResourceManager.GetString("Str_PrimaryAbility", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Secondary Ability:.
        '''</summary>
        Friend ReadOnly Property Str_SecondaryAbility() As String
            Get
                Return ResourceManager.GetString("Str_SecondaryAbility", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tertiary Ability:.
        '''</summary>
        Friend ReadOnly Property Str_TertiaryAbility() As String
            Get
                Return ResourceManager.GetString("Str_TertiaryAbility", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
