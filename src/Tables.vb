Module Tables
    ''' <summary>
    ''' Entries alternate source and replacement, separated by commas, so each accented or special
    ''' character is followed by its plain substitute.
    ''' </summary>
    Public Const ReplaceCharsCon = "†,+,‡,+,‰,%,™,tm,~,s,–,-,—,-,¡,i,¢,c,£,e,¤,c,¥,y,¦,l,§,s,¨,.,©,c,ª,a,«,',¬,],­,-,®,c,¯,-,°,o,±,+,²,2,³,3,´,',µ,u,¶,p,·,.,¸,.,¹,1,º,0,»,),¼,4,½,2,¾,3,¿,?,À,A,Á,A,Â,A,Ã,A,Ä,A,Å,A,Æ,E,Ç,C,È,E,É,E,Ê,E,Ë,E,Ì,I,Í,I,Î,I,Ï,I,Ð,D,Ñ,N,Ò,O,Ó,O,Ô,O,Õ,O,Ö,O,×,x,Ø,O,Ù,U,Ú,u,Û,u,Ü,u,Ý,y,Þ,t,ß,b,à,a,á,a,â,a,ã,a,ä,a,å,a,æ,e,ç,c,è,e,é,e,ê,e,ë,e,ì,i,í,i,î,i,ï,i,ð,o,ñ,n,ò,o,ó,o,ô,o,õ,o,ö,o,÷,/,ø,o,ù,u,ú,u,û,u,ü,u,ý,y,þ,p,ÿ,y,ž,z,…, "
    Public Const PgmReplaceCharsCon = "\l, ,\r, ,\t, "
    Public Const HTMLReplaceCharsCon = "<p>, ,</p>, ,<br>, ,<br />, ,<li>, ,</li>, ,<ul>, "

    ''' <summary>
    ''' VB does not treat backslash as an escape, so each of these is two literal characters, not a
    ''' control character.
    ''' </summary>
    Public Const Tc As String = "\t"
    Public Const LFc As String = "\l"
    Public Const CRc As String = "\r"
    Public Const NLc As String = "\n"
    ''' <summary>
    ''' This yields the four-character text \r\l.
    ''' </summary>
    Public Const CRLFc = CRc + LFc

    Public Const TabInCon = "{tab}"
        Public Const NlInCon = "{nl}"
        Public Const LFInCon = "{lf}"
        Public Const CRInCon = "{cr}"

        ''' <summary>
        ''' Each brace token is paired with its real control character, and {nl} maps to both CR and
        ''' LF.
        ''' </summary>
        Public Const TabGenOutCon As String = _
        TabInCon & "," & Chr(9) & "," &
        NlInCon & "," & Chr(13) & Chr(10) & "," &
        CRInCon & "," & Chr(13) & "," &
        LFInCon & "," & Chr(10)

    End Module
