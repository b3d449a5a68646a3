''' <summary>
''' The tests' own key: the English that each Greek item on a drill's label asks for, the verses'
''' answers in order, and the verb stems and endings of the Translation drills.
''' </summary>
Module Known
    ''' <summary>
    ''' Each table maps label text to English, with Latin letters standing in as the Alphabet row
    ''' shows, e.g. q answers th and V answers s. A repeated Greek key would make ToDictionary throw
    ''' when the module is first used, failing every test that touches Known.
    ''' </summary>
    Public ReadOnly Words As New Dictionary(Of String, Dictionary(Of String, String)) From {
        {"Alphabet", Table("a=a|b=b|g=g|d=d|e=e|z=z|h=e|q=th|i=i|k=k|l=l|m=m|n=n|x=ks|o=o|p=p|r=r|s=s|V=s|t=t|u=u|f=ph|c=ch|y=ps|w=o")},
        {"Transliterate", Table("bag=bag|gw=go|delta=delta|eyilon=epsilon|rw=rho|leg=leg|bhta=beta|qot=thot|bagg=bang|zhta=zeta|" &
            "baptizw=baptidzo|moon=moon|sitV=sits|dogV=dogs|lht=let|miq=pembrook|bit=bit|keep=keep|rhma=rhema|tigkel=tingel|" &
            "roda=rhoda|pix=piks|six=siks|crist=christ|cord=chord|mud=mud|skum=skum|liz=liz|liy=lips|stix=stiks|" &
            "foto=photo|morf=morph|sell=sell|lend=lend|qanx=thanks|qankV=thanks|starV=stars|krust=krust|lambda=lambda|iota=iota|" &
            "alfa=alpha|gamma=gamma|hta=eta|kappa=kappa|mu=mu|xi=ksi|omikron=omikron|wmhga=omega|sigma=sigma|uyilon=upsilon")},
        {"Vocab1", Table("blepw=I am seeing|ginwskw=I am knowing|grafw=I am writing|didaskw=I am teaching|ecw=I am having|lambanw=I am taking|legw=I am saying|luw=I am loosing")},
        {"Vocab2", Table("o adelfoV=the brother|o anqrwpoV=the man|o apostoloV=the apostle|o douloV=the slave|o qanatoV=the death|o logoV=the word|o nomoV=the law|o oikoV=the house|o uioV=the son")},
        {"Vocab3", Table("o aggeloV=the angel|o qeoV=the god|o kosmoV=the world|o kurioV=the lord|o liqoV=the stone|o ouranoV=the heaven|o topoV=the place|o cristoV=the christ")},
        {"Vocab4", Table("alla=but|gar=for|de=but|kai=and|ou=not|ouk=not|oude=nor|oti=because")},
        {"Vocab5", Table("agw=I am leading|ballw=I am throwing|baptizw=I am baptising|egeirw=I am raising|krinw=I am judging|menw=I am remaining|pempw=I am sending|ferw=I am bearing")},
        {"Vocab6", Table("Abraam=Abraham|Dauid=David|Iakwb=Jacob|IhsouV=Jesus|IwannhV=John|MwshV=Moses|PauloV=Paul|PetroV=Peter")},
        {"Vocab7", Table("analambanw=I am taking up|akouw=I am hearing|qelw=I am willing|eidon=I saw|eipon=I said|khrussw=I am preaching|pisteuw=I am believing|swzw=I am saving")},
        {"Vocab8", Table("h agaph=the love|h aleqeia=the truth|h grafh=the scripture|h ekklesia=the church|h kardia=the heart|o maqhthV=the disciple|o profytyV=the prophet|h zwh=the life")},
        {"Vocab9", Table("agaqoV=good|dikaioV=righteous|escatoV=last|kakoV=bad|mikroV=small|nekroV=dead|pistoV=faithful|prwtoV=first")},
        {"Vocab10", Table("ana=up|apo=from|dia=through|eiV=into|ek=out of|en=in|epi=on|kata=down|para=alongside|proV=toward|uper=above|upo=under")}}

    ''' <summary>
    ''' Index 0 is the Gen drill's first verse. Repeated entries such as God and the earth belong to
    ''' separate verses, so the list is read by position, never searched.
    ''' </summary>
    Public ReadOnly Genitives As String() = ("heaven|harpers|the throne|the earth|the lamb|God|the earth|the saints|God|circumcision|" &
        "the law|sin|them|heaven|God|the light|John|Jerusalem|God|God").Split("|"c)

    ''' <summary>
    ''' VerbOf joins a stem to an ending: blep + eiV gives blepeiV, which becomes "you are" + " " +
    ''' "seeing". Each stem's English is the -ing form that follows the person.
    ''' </summary>
    Private ReadOnly Stems As Dictionary(Of String, String) = Table("blep=seeing|ginwsk=knowing|graf=writing|didask=teaching|ec=having|" &
        "lamban=taking|leg=saying|lu=loosing|ag=leading|ball=throwing|baptiz=baptising|egeir=raising|krin=judging|men=remaining|pemp=sending|fer=bearing")
    ''' <summary>
    ''' Both ousi and ousin give "are", so either spelling of that ending matches. The ending ei
    ''' gives "is" with no subject, leaving the subject to the sentence.
    ''' </summary>
    Private ReadOnly Persons As Dictionary(Of String, String) = Table("w=I am|eiV=you are|ei=is|omen=we are|ete=ye are|ousi=are|ousin=are")

    ''' <summary>The English of the verb in a Greek sentence, such as "you are seeing" for blepeiV.</summary>
    Function VerbOf(ByVal sentence As String) As String
        ' The trailing full stop and the commas are stripped first, so a word at the end of the
        ' sentence or before a comma can still equal stem plus ending exactly.
        For Each word In sentence.TrimEnd("."c).Replace(",", "").Split(" "c)
            For Each stem In Stems
                For Each person In Persons
                    ' The word must equal stem plus ending exactly and in the same case. A prefix
                    ' or partial match is not enough, and the first matching word of the sentence
                    ' decides the result.
                    If word = stem.Key & person.Key Then Return person.Value & " " & stem.Value
                Next
            Next
        Next
        ' Returning text rather than throwing lets the caller's Assert.Contains fail with the
        ' unmatched Greek sentence in its message.
        Return "no verb in " & sentence
    End Function
End Module
