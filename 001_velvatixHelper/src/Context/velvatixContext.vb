' Purpose: Project Budget System Context

Imports System.Web
Imports System.Security.Permissions
Imports System.Drawing
Imports Csla

Namespace Context

Public Module velvatixContext

   ''' <summary>
   ''' Returns the object stored under this key in the global context, or Nothing if no value was
   ''' stored there.
   ''' </summary>
   Public Function LanletecMainForm() As Object
      Return ApplicationContext.GlobalContext.Item("_LanletecMainForm_")
   End Function

   ''' <summary>
   ''' A live HttpContext exists only while an ASP.NET request is running, so desktop code and
   ''' threads outside a request get False.
   ''' </summary>
   Public Function IsWebClient() As Boolean
      Dim _current As HttpContext = HttpContext.Current
      Return Not (_current Is Nothing)
   End Function

   Public Function IsExcelAddin() As Boolean
      Return (ApplicationContext.ClientContext("_HostedInExcel_") = True)
   End Function

   ''' <summary>
   ''' The getter returns False until a value has been stored, so an unset flag reads as off.
   ''' Convert.ToBoolean also accepts a stored string such as "True". DebugMode and DesignMode below
   ''' follow the same get and set pattern.
   ''' </summary>
   Public Property IsServerLayoutMode() As Boolean
      Get
         If Not ApplicationContext.ClientContext.Contains("_ServerLayoutMode_") Then Return False
         Return System.Convert.ToBoolean(ApplicationContext.ClientContext("_ServerLayoutMode_"))
      End Get
      Set(ByVal Value As Boolean)
         ' The key is added on the first set and overwritten on later sets, so the client context
         ' never holds the key twice.
         If Not ApplicationContext.ClientContext.Contains("_ServerLayoutMode_") Then
            ApplicationContext.ClientContext.Add("_ServerLayoutMode_", Value)
         Else
            ApplicationContext.ClientContext("_ServerLayoutMode_") = Value
         End If
      End Set
   End Property

   Public Property DebugMode() As Boolean
      Get
         If Not ApplicationContext.ClientContext.Contains("_DebugMode_") Then Return False
         Return System.Convert.ToBoolean(ApplicationContext.ClientContext("_DebugMode_"))
      End Get
      Set(ByVal Value As Boolean)
         If Not ApplicationContext.ClientContext.Contains("_DebugMode_") Then
            ApplicationContext.ClientContext.Add("_DebugMode_", Value)
         Else
            ApplicationContext.ClientContext("_DebugMode_") = Value
         End If
      End Set
   End Property

   Public Property DesignMode() As Boolean
      Get
         If Not ApplicationContext.ClientContext.Contains("_DesignMode_") Then Return False
         Return System.Convert.ToBoolean(ApplicationContext.ClientContext("_DesignMode_"))
      End Get
      Set(ByVal Value As Boolean)
         If Not ApplicationContext.ClientContext.Contains("_DesignMode_") Then
            ApplicationContext.ClientContext.Add("_DesignMode_", Value)
         Else
            ApplicationContext.ClientContext("_DesignMode_") = Value
         End If
      End Set
   End Property

   ''' <summary>
   ''' These four members read fields of velvatixSettings instead of the client context, so their
   ''' values do not depend on any per-user entry.
   ''' </summary>
   Public Function ServerName() As String
      Return velvatixSettings._server
   End Function

   Public Function HostName() As String
      Return velvatixSettings._host
   End Function

   Public Function SQLDatabase() As String
      Return velvatixSettings._databaseName
   End Function

   Public Function CurrentBECode() As String
      Return DNz(ApplicationContext.ClientContext("DTB"), String.Empty)
   End Function

   Public Function MySite() As String
      Return velvatixSettings._site
   End Function

   Public Function CurrentBusinessEntity() As Object
      Return ApplicationContext.ClientContext("DTBInfo")
   End Function

   Public Function CurrentLDG() As String
      ' Convert.ToString turns a missing entry (Nothing) into an empty string, so a missing "LDG"
      ' and an empty "LDG" both fall back to "A".
      Dim ldgCode As String = System.Convert.ToString(ApplicationContext.ClientContext("LDG"))
      If String.IsNullOrEmpty(ldgCode) Then Return "A"
      Return ldgCode
   End Function

   Public Function PrimaryBudgetCode() As String
      Return Nz(ApplicationContext.ClientContext("BUDGET"), String.Empty)
   End Function

   ''' <summary>
   ''' On the desktop the name comes from ApplicationContext.User, falling back to the principal
   ''' stored under "_Principal_". The web branch reads only that stored principal.
   ''' </summary>
   Public Function CurrentUserCode() As String
      Dim _Name As String
      If HttpContext.Current Is Nothing Then
         ' Win app
         _Name = ApplicationContext.User.Identity.Name
         If String.IsNullOrEmpty(_Name) Then
            Try
               ' Sometime ApplicationContext.User.identity.Name is nothing like when there is a background thread
               Dim principal As Object = ApplicationContext.ClientContext("_Principal_")
               ' The type check lets a non-principal value drop through, and the method then
               ' returns the empty name.
               If TypeOf principal Is System.Security.Principal.IPrincipal Then
                  Return DirectCast(principal, System.Security.Principal.IPrincipal).Identity.Name
               End If
            Catch ex As Exception

            End Try
         End If
         Return _Name
      Else
         Try
            ' Identity.Name is late bound here. A missing principal or an object without that
            ' member throws, and the catch then returns an empty string.
            Dim principal As Object = ApplicationContext.ClientContext("_Principal_")
            Return principal.Identity.Name
         Catch ex As Exception
            Return String.Empty
         End Try
      End If
   End Function

   Public Function EmplCode() As String
      Return DNz(ApplicationContext.ClientContext("EmplCode"), String.Empty)
   End Function

   Public Function Email() As String
      Return DNz(ApplicationContext.ClientContext("Email"), String.Empty)
   End Function

   Public Function FormatStr_FinanceAmount() As String
      ' A number format has three sections: positive, negative, zero. With the default, 1234.5
      ' shows as "-1,234.50", -1234.5 shows as "1,234.50", and 0 shows as an empty string.
      Return Nz(ApplicationContext.ClientContext("BF"), "-#,###.00;#,###.00;#")
   End Function

   Public Function DecimalPlaces() As Integer
      ' The default of 2 applies only when "DEC" has no value in the client context. "BDEC" below
      ' defaults to 5 in the same way.
      Return Nz(ApplicationContext.ClientContext("DEC"), 2)
   End Function

   Public Function DecimalPlaces_Business() As Integer
      Return Nz(ApplicationContext.ClientContext("BDEC"), 5)
   End Function

   Public Function FormatStr_BusinessValue() As String
      ' With the default, 1234.5 shows as "1,234.5", -0.25 shows as "-0.25", and 0 shows as an
      ' empty string. At most five decimals are printed.
      Return Nz(ApplicationContext.ClientContext("BNF"), "#,##0.#####;-#,##0.#####;#")
   End Function

   Public Function FormatStr_OtherAmount() As String
      Return "-#,###.00;#,###.00;#"
   End Function

   Public Function FormatStr_Date() As String
      ' This has no default, so the caller gets Nothing when "DF" was never stored.
      Return (ApplicationContext.ClientContext("DF"))
   End Function

   Public Function MySerialInfo() As Object
      Return ApplicationContext.ClientContext("SerialInfo")
   End Function

#Region " Apps Context "

   ''' <summary>
   ''' These settings come from CSLA's LocalContext, which, unlike ClientContext, is not carried
   ''' across the data portal.
   ''' </summary>
   Public Function Font_Textbox() As Font
      Return DirectCast(ApplicationContext.LocalContext("TextBoxFont"), Font)
   End Function

   Public Function EnableDocLinkTracker() As Boolean
      ' Convert.ToBoolean(Nothing) is False, so a missing key reads as disabled.
      Return System.Convert.ToBoolean(ApplicationContext.LocalContext("EnableDocLinkTracker"))
   End Function

   Public Function IsNeverLogin() As Boolean
      Return System.Convert.ToBoolean(ApplicationContext.LocalContext("NeverLogin"))
   End Function

   Public Function MaxNumberOfPeriods() As Integer
      Try
         ' Convert.ToInt32 turns a missing entry into 0, so both a missing value and a stored 0
         ' give 12. A value that cannot be converted throws and becomes a business-rule stop.
         Dim MaxNP As Integer = System.Convert.ToInt32(ApplicationContext.ClientContext("MNP"))
         If MaxNP = 0 Then
            Return 12
         Else
            Return MaxNP
         End If

      Catch ex As Exception
         ExceptionThower.BusinessRuleStop("Maximum number of period is not defined yet")
      End Try
   End Function

   Public Function HelpFileName() As String
      Return DNz(ApplicationContext.LocalContext("HelpFile"), "velvatixHelp")
   End Function


   Public Sub SaveLogin(ByVal uid As String, ByVal pass As String)
      Try
         Dim _Registry As RegRepository = New RegRepository
         ' The credentials are kept as two attributes, u and p, of one XML element under the
         ' "Cookies" key. ReadLogin parses this same shape. Any failure is swallowed, so a failed
         ' save is silent.
         Dim myElement As XElement = _
         <credential u=<%= uid %> p=<%= pass %>/>
         _Registry.SaveToRepository("Cookies", myElement.ToString, True)
      Catch ex As Exception

      End Try
   End Sub

   Public Sub ReadLogin(ByRef uid As String, ByRef pass As String)
      Try
         Dim _Registry As RegRepository = New RegRepository
         ' If loading or parsing throws, the ByRef arguments keep whatever values the caller
         ' passed in.
         Dim cred_xstring As String = _Registry.LoadFromRepository("Cookies", True)
         Dim cred_element As XElement = XElement.Parse(cred_xstring)
         uid = DNz(cred_element.@u, String.Empty)
         pass = DNz(cred_element.@p, String.Empty)
      Catch ex As Exception

      End Try
   End Sub

#End Region

End Module

End Namespace
