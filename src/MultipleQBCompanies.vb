Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports System.Management
Imports System.Net.Security
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports System.Security.Cryptography
Imports org.phprpc
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization


Module MultipleQBCompanies
       ''' <summary>
       ''' Entries joined with this must not contain the sequence themselves; to split on it, use a
       ''' string separator, since splitting by its Chars would break at every underscore or dot.
       ''' </summary>
       Public Const CompaniesDLM = "_._"

       ''' <summary>
       ''' pOutReason is ByRef so a reason can be passed back to the caller; callers who omit it
       ''' get a temporary that is thrown away.
       ''' </summary>
       Public Function FileMapLoadCompaniesFile(Optional ByRef pOutReason As String = "") As Boolean

       End Function

   End Module
