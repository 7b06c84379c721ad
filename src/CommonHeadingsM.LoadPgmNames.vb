Imports System.Data.OleDb

Partial Module CommonHeadingsM
    'PGM NAMES
    Public Sub LoadPgmNamesNew()
        ' Any runtime error in the routine jumps to DoneSub. The most likely one is an index past
        ' the end of PgmNamesAR, because this routine never sizes that array. Entries written
        ' before the failure keep their new values, while every later name and slot variable keeps
        ' whatever it held before the call. A failed run can therefore leave the table half
        ' loaded.
        On Error GoTo DoneSub
        ' GenIndex is the running slot counter. Up to the LineRetailPrice block it always points
        ' at the next free slot: each entry writes its name at GenIndex, copies GenIndex into its
        ' pgmF variable, then advances. From that block onward it points at the last slot used,
        ' and entries write at GenIndex + 1 instead.
        Dim GenIndex As Integer

        ' Starting at zero puts InvItem in slot 0. The check near the end of the routine relies on
        ' that, since it tests PgmNamesAR(0) against the text "InvItem".
        GenIndex = 0

        ' Each write, record, advance triple keeps the rule that PgmNamesAR(pgmFX) returns the
        ' header text for field X. Later code can then turn a slot number back into its name, or
        ' compare an incoming heading against the array and get the slot variable's value. Slot
        ' numbers come only from position in this list; nothing else assigns them.
        PgmNamesAR(GenIndex) = "InvItem"
        pgmFInvItem = GenIndex
        ' Inserting or removing one entry anywhere in this list shifts every later slot number by
        ' one. Names added after the last real entry are the only change that leaves every
        ' existing number where it was.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem2"
        pgmFInvItem2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem3"
        pgmFInvItem3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem4"
        pgmFInvItem4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem5"
        pgmFInvItem5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem6"
        pgmFInvItem6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem7"
        pgmFInvItem7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItem8"
        pgmFInvItem8 = GenIndex
        GenIndex = GenIndex + 1
        ' The suffixes run 2 to 9 and then A to F, so the InvItem family holds fifteen entries.
        ' InvItem is 0, InvItem9 is 8, InvItemA is 9 and InvItemF is 14.
        PgmNamesAR(GenIndex) = "InvItem9"
        pgmFInvItem9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemA"
        pgmFInvItemA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemB"
        pgmFInvItemB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemC"
        pgmFInvItemC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemD"
        pgmFInvItemD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemE"
        pgmFInvItemE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "InvItemF"
        pgmFInvItemF = GenIndex
        GenIndex = GenIndex + 1
        ' ItemModel follows the fifteen InvItem slots and so lands at 15. ItemOP1 then starts at
        ' 16.
        PgmNamesAR(GenIndex) = "ItemModel"
        pgmFItemModel = GenIndex
        GenIndex = GenIndex + 1
        ' The single-character option names ItemOP1 to ItemOP9 and ItemOPA to ItemOPF take fifteen
        ' consecutive slots, 16 through 30 when counted from InvItem at 0.
        PgmNamesAR(GenIndex) = "ItemOP1"
        pgmFItemOP1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP2"
        pgmFItemOP2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP3"
        pgmFItemOP3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP4"
        pgmFItemOP4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP5"
        pgmFItemOP5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP6"
        pgmFItemOP6 = GenIndex
        GenIndex = GenIndex + 1

        ' The blank line above only splits the listing. The advance at the end of ItemOP6 already
        ' left GenIndex on the next free slot, so ItemOP7 follows ItemOP6 directly.
        PgmNamesAR(GenIndex) = "ItemOP7"
        pgmFItemOP7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP8"
        pgmFItemOP8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP9"
        pgmFItemOP9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA"
        pgmFItemOPA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB"
        pgmFItemOPB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC"
        pgmFItemOPC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD"
        pgmFItemOPD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE"
        pgmFItemOPE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF"
        pgmFItemOPF = GenIndex
        GenIndex = GenIndex + 1
        ' From here, groups of six two-character options follow each other: ItemOP11-16, then
        ' ItemOP21-26, and so on through ItemOP91-96 and ItemOPA1-A6 up to ItemOPF1-F6. That is
        ' fifteen groups of six, ninety slots in all, so ItemOP11 is 31 and ItemOPF6 is 120.
        PgmNamesAR(GenIndex) = "ItemOP11"
        pgmFItemOP11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP12"
        pgmFItemOP12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP13"
        pgmFItemOP13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP14"
        pgmFItemOP14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP15"
        pgmFItemOP15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP16"
        pgmFItemOP16 = GenIndex
        GenIndex = GenIndex + 1

        ' Each group of six starts exactly six slots after the previous one. ItemOP21 sits at
        ' ItemOP11 + 6, and ItemOP31 at ItemOP11 + 12, as long as every group keeps exactly six
        ' entries.
        PgmNamesAR(GenIndex) = "ItemOP21"
        pgmFItemOP21 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP22"
        pgmFItemOP22 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP23"
        pgmFItemOP23 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP24"
        pgmFItemOP24 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP25"
        pgmFItemOP25 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP26"
        pgmFItemOP26 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP31"
        pgmFItemOP31 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP32"
        pgmFItemOP32 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP33"
        pgmFItemOP33 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP34"
        pgmFItemOP34 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP35"
        pgmFItemOP35 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP36"
        pgmFItemOP36 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP41"
        pgmFItemOP41 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP42"
        pgmFItemOP42 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP43"
        pgmFItemOP43 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP44"
        pgmFItemOP44 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP45"
        pgmFItemOP45 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP46"
        pgmFItemOP46 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP51"
        pgmFItemOP51 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP52"
        pgmFItemOP52 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP53"
        pgmFItemOP53 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP54"
        pgmFItemOP54 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP55"
        pgmFItemOP55 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP56"
        pgmFItemOP56 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP61"
        pgmFItemOP61 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP62"
        pgmFItemOP62 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP63"
        pgmFItemOP63 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP64"
        pgmFItemOP64 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP65"
        pgmFItemOP65 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP66"
        pgmFItemOP66 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP71"
        pgmFItemOP71 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP72"
        pgmFItemOP72 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP73"
        pgmFItemOP73 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP74"
        pgmFItemOP74 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP75"
        pgmFItemOP75 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP76"
        pgmFItemOP76 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP81"
        pgmFItemOP81 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP82"
        pgmFItemOP82 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP83"
        pgmFItemOP83 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP84"
        pgmFItemOP84 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP85"
        pgmFItemOP85 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP86"
        pgmFItemOP86 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOP91"
        pgmFItemOP91 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP92"
        pgmFItemOP92 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP93"
        pgmFItemOP93 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP94"
        pgmFItemOP94 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP95"
        pgmFItemOP95 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOP96"
        pgmFItemOP96 = GenIndex
        GenIndex = GenIndex + 1

        ' The lettered groups continue the same six-per-group stride with no gap after ItemOP96.
        ' ItemOPA1 is therefore ItemOP91 + 6.
        PgmNamesAR(GenIndex) = "ItemOPA1"
        pgmFItemOPA1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA2"
        pgmFItemOPA2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA3"
        pgmFItemOPA3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA4"
        pgmFItemOPA4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA5"
        pgmFItemOPA5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPA6"
        pgmFItemOPA6 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOPB1"
        pgmFItemOPB1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB2"
        pgmFItemOPB2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB3"
        pgmFItemOPB3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB4"
        pgmFItemOPB4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB5"
        pgmFItemOPB5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPB6"
        pgmFItemOPB6 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOPC1"
        pgmFItemOPC1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC2"
        pgmFItemOPC2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC3"
        pgmFItemOPC3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC4"
        pgmFItemOPC4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC5"
        pgmFItemOPC5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPC6"
        pgmFItemOPC6 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOPD1"
        pgmFItemOPD1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD2"
        pgmFItemOPD2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD3"
        pgmFItemOPD3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD4"
        pgmFItemOPD4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD5"
        pgmFItemOPD5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPD6"
        pgmFItemOPD6 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOPE1"
        pgmFItemOPE1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE2"
        pgmFItemOPE2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE3"
        pgmFItemOPE3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE4"
        pgmFItemOPE4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE5"
        pgmFItemOPE5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPE6"
        pgmFItemOPE6 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ItemOPF1"
        pgmFItemOPF1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF2"
        pgmFItemOPF2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF3"
        pgmFItemOPF3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF4"
        pgmFItemOPF4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF5"
        pgmFItemOPF5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemOPF6"
        pgmFItemOPF6 = GenIndex
        GenIndex = GenIndex + 1


        ' Customer name fields begin right after the last option slot, so Name lands at 121. Its
        ' number depends on the exact count of every InvItem and option entry above it.
        PgmNamesAR(GenIndex) = "Name"
        pgmFName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Fname"
        pgmFFname = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "MName"
        pgmFMName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Lname"
        pgmFLname = GenIndex
        GenIndex = GenIndex + 1

        ' DocNum is placed between the customer name parts and the billing address lines. The
        ' billing block then runs BADDR1 to BADDR5, a note, county, city, state, postal code,
        ' country and two extra address lines, all in consecutive slots.
        PgmNamesAR(GenIndex) = "DocNum"
        pgmFDocNum = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BADDR1"
        pgmFBADDR1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BADDR2"
        pgmFBADDR2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BADDR3"
        pgmFBADDR3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BADDR4"
        pgmFBADDR4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BADDR5"
        ' Some variables here differ in letter case from their neighbours, such as pgmFBAddr5 and
        ' pgmfBAddrNote. Visual Basic identifiers are not case-sensitive, so these still bind to
        ' whatever module-level variables carry those names.
        pgmFBAddr5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BAddrNote"
        pgmfBAddrNote = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BCOUNTY"
        pgmFBCounty = GenIndex
        GenIndex = GenIndex + 1

        ' City, state, postal code and country follow the billing county without a gap. BCITY is
        ' therefore one slot after BCOUNTY.
        PgmNamesAR(GenIndex) = "BCITY"
        pgmFBCITY = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BSTATE"
        pgmFBSTATE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BPOSTALCODE"
        pgmFBPOSTALCODE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BCOUNTRY"
        pgmFBCOUNTRY = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Baddr12"
        pgmfBAddr12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Baddr13"
        pgmfBAddr13 = GenIndex
        GenIndex = GenIndex + 1
        ' Four general phone slots come first, then four shipping phone slots prefixed with S.
        ' Each has its own slot variable, so each can be matched on its own.
        PgmNamesAR(GenIndex) = "PHONE"
        pgmFPHONE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PHONE2"
        pgmFPHONE2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PHONE3"
        pgmFPhone3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PHONE4"
        pgmFPhone4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SPHONE"
        pgmFSPhone = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SPHONE2"
        pgmFSPhone2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SPHONE3"
        pgmFSPhone3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SPHONE4"
        pgmFSPhone4 = GenIndex
        GenIndex = GenIndex + 1
        ' The shipping contact block repeats the billing naming with an S prefix: name parts, five
        ' address lines, note, county, city, state, postal code and country. Phones and DocNum sit
        ' between the two blocks, so the two blocks do not share a fixed offset from one another.
        PgmNamesAR(GenIndex) = "SName"
        pgmFSName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SFName"
        pgmFSFName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SMName"
        pgmFSMName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SLName"
        pgmFSLName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SADDR1"
        pgmFSADDR1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SADDR2"
        pgmFSADDR2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SADDR3"
        pgmFSADDR3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SADDR4"
        pgmFSADDR4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SADDR5"
        pgmFSAddr5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SAddrNote"
        pgmFSAddrNote = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SCOUNTY"
        pgmFSCounty = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "SCITY"
        pgmFSCITY = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SSTATE"
        pgmFSSTATE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SPOSTALCODE"
        pgmFSPOSTALCODE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SCOUNTRY"
        pgmFSCOUNTRY = GenIndex
        GenIndex = GenIndex + 1
        ' SCompany and the two extra shipping address lines come after the shipping country. The
        ' billing and shipping address-type slots follow them.
        PgmNamesAR(GenIndex) = "SCompany"
        pgmFSCompany = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Saddr12"
        pgmFSAddr12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Saddr13"
        pgmFSAddr13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "BAddrType"
        pgmFBAddrType = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SAddrType"
        pgmFSAddrType = GenIndex
        GenIndex = GenIndex + 1
        ' Two e-mail slots and the due date come before the long description run.
        PgmNamesAR(GenIndex) = "EMAIL"
        pgmFEMAIL = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "EMAIL2"
        pgmFEMAIL2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DueDate"
        pgmFDueDate = GenIndex
        GenIndex = GenIndex + 1
        ' Desc through Desc50 fill fifty consecutive slots: Desc has no number suffix, then Desc2
        ' to Desc50 follow. An offset of n-1 from pgmFDesc reaches Desc(n) only while nothing is
        ' inserted inside this run.
        PgmNamesAR(GenIndex) = "Desc"
        pgmFDesc = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc2"
        pgmFDesc2 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "Desc3"
        pgmFDesc3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc4"
        pgmFDesc4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc5"
        pgmFDesc5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc6"
        pgmFDesc6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc7"
        pgmFDesc7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc8"
        pgmFDesc8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc9"
        pgmFDesc9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc10"
        pgmFDesc10 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc11"
        pgmFDesc11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc12"
        pgmFDesc12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc13"
        pgmFDesc13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc14"
        pgmFDesc14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc15"
        pgmFDesc15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc16"
        pgmFDesc16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc17"
        pgmFDesc17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc18"
        pgmFDesc18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc19"
        pgmFDesc19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc20"
        pgmFDesc20 = GenIndex
        GenIndex = GenIndex + 1

        ' The blank line changes nothing; Desc21 takes the slot right after Desc20.
        PgmNamesAR(GenIndex) = "Desc21"
        pgmFDesc21 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc22"
        pgmFDesc22 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc23"
        pgmFDesc23 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc24"
        pgmFDesc24 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc25"
        pgmFDesc25 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc26"
        pgmFDesc26 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc27"
        pgmFDesc27 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc28"
        pgmFDesc28 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc29"
        pgmFDesc29 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc30"
        pgmFDesc30 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc31"
        pgmFDesc31 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc32"
        pgmFDesc32 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc33"
        pgmFDesc33 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc34"
        pgmFDesc34 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc35"
        pgmFDesc35 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc36"
        pgmFDesc36 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc37"
        pgmFDesc37 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc38"
        pgmFDesc38 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc39"
        pgmFDesc39 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc40"
        pgmFDesc40 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "Desc41"
        pgmFDesc41 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc42"
        pgmFDesc42 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc43"
        pgmFDesc43 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc44"
        pgmFDesc44 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc45"
        pgmFDesc45 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc46"
        pgmFDesc46 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc47"
        pgmFDesc47 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc48"
        pgmFDesc48 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc49"
        pgmFDesc49 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Desc50"
        pgmFDesc50 = GenIndex
        GenIndex = GenIndex + 1
        ' DescShort and DescAuction follow Desc50 and do not belong to the numbered run. Stepping
        ' one slot past Desc50 by offset reaches DescShort, not another numbered description.
        PgmNamesAR(GenIndex) = "DescShort"
        pgmFDescShort = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DescAuction"
        pgmFDescAuction = GenIndex
        GenIndex = GenIndex + 1
        ' Memo through Memo9 are nine consecutive slots. Memo has no suffix and Memo2 follows it
        ' directly.
        PgmNamesAR(GenIndex) = "Memo"
        pgmFMemo = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo2"
        pgmFMemo2 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "Memo3"
        pgmFMemo3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo4"
        pgmFMemo4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo5"
        pgmFMemo5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo6"
        pgmFMemo6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo7"
        pgmFMemo7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo8"
        pgmFMemo8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Memo9"
        pgmFMemo9 = GenIndex
        GenIndex = GenIndex + 1
        ' LineQty and Amt come right after Memo9, then the shipping date and three shipping-method
        ' slots.
        PgmNamesAR(GenIndex) = "LineQty"
        pgmFLineQty = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Amt"
        pgmFAmt = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "ShipDate"
        pgmFShipDate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShipMethod"
        pgmFShipMethod = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShipMethod2"
        pgmFShipMethod2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShipMethod3"
        pgmFShipMethod3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "FOB"
        pgmFFOB = GenIndex
        GenIndex = GenIndex + 1
        ' LineAmt and LinePrice are separate slots. An import can therefore map an extended line
        ' amount and a unit price to different columns.
        PgmNamesAR(GenIndex) = "LineAmt"
        pgmFLineAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LinePrice"
        pgmFLinePrice = GenIndex
        GenIndex = GenIndex + 1
        ' There are three AddToEachPrice slots followed by three AddToExtPrice slots, all in one
        ' consecutive run of six.
        PgmNamesAR(GenIndex) = "AddToEachPrice1"
        pgmFAddToEachPrice1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AddToEachPrice2"
        pgmFAddToEachPrice2 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "AddToEachPrice3"
        pgmFAddToEachPrice3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AddToExtPrice1"
        pgmFAddToExtPrice1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AddToExtPrice2"
        pgmFAddToExtPrice2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AddToExtPrice3"
        pgmFAddToExtPrice3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrnsDate"
        pgmFTrnsDate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ServiceDate"
        pgmFServiceDate = GenIndex
        GenIndex = GenIndex + 1
        ' The card block starts with CC and runs through the expiry forms (full date, month,
        ' year), holder details, the CVS value and the CCR result fields. All of them take
        ' consecutive slots.
        PgmNamesAR(GenIndex) = "CC"
        pgmFCC = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "CCDATE"
        pgmFCCDATE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCDATEMM"
        pgmFCCDateMM = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCDATEYY"
        pgmfCCDateYY = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCName"
        pgmFCCName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCAddr"
        pgmFCCAddr = GenIndex
        GenIndex = GenIndex + 1
        ' The header text here is "CCAPostalCode" but the slot is kept in pgmFCCPostalCode. Any
        ' search by header text must use the string as written, not the variable's name.
        PgmNamesAR(GenIndex) = "CCAPostalCode"
        pgmFCCPostalCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCCompanyName"
        pgmFCCCompanyName = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCCVS"
        pgmFCCCVS = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCApprovalCode"
        pgmFCCApprovalCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRAVSStreet"
        pgmFCCRAVSStreet = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "CCRAVSPostalCode"
        pgmFCCRAVSPostalCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRTrnsID"
        pgmFCCRTrnsID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRMAC"
        pgmFCCRMAC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRPayGrpCode"
        pgmFCCRPayGrpCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRPayStatus"
        pgmFCCRPayStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCReconBatchID"
        pgmFCCReconBatchID = GenIndex
        GenIndex = GenIndex + 1
        ' For the next two entries the header text and the variable name differ: "CCRResultCode"
        ' is recorded in pgmFCCResultCode, and "CCRresultMsg" in pgmFCCResultMsg.
        PgmNamesAR(GenIndex) = "CCRResultCode"
        pgmFCCResultCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRresultMsg"
        pgmFCCResultMsg = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRAuthStamp"
        pgmFCCRAuthStamp = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CCRAuthTime"
        pgmFCCRAuthTime = GenIndex
        GenIndex = GenIndex + 1
        ' Other1, Other2 and Fax sit between the card fields and the payment-method slots.
        PgmNamesAR(GenIndex) = "Other1"
        pgmFOther1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Other2"
        pgmFOther2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Fax"
        pgmFFax = GenIndex
        GenIndex = GenIndex + 1
        ' Three payment-method slots come first, then type, result and the IsPaid flag, each in
        ' its own slot.
        PgmNamesAR(GenIndex) = "PaymentMethod"
        pgmFPaymentMethod = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "PaymentMethod2"
        pgmFPaymentMethod2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentMethod3"
        pgmFPaymentMethod3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentType"
        pgmFPaymentType = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentResult"
        pgmFPaymentResult = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "IsPaid"
        pgmFIsPaid = GenIndex
        GenIndex = GenIndex + 1
        ' Tax comes in three shapes, each with three slots: order-level SalesTax, per-line LineTax
        ' and per-unit LineEachTax. Location, default location, code and item follow them.
        PgmNamesAR(GenIndex) = "SalesTax"
        pgmFSalesTax = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "SalesTax2"
        pgmFSalesTax2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SalesTax3"
        pgmFSalesTax3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineTax"
        pgmfLineTax = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineTax2"
        pgmfLineTax2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineTax3"
        pgmfLineTax3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineEachTax"
        pgmfLineEachTax = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineEachTax2"
        pgmfLineEachTax2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineEachTax3"
        pgmfLineEachTax3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TaxLocation"
        pgmFTaxLocation = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TaxLocationDefault"
        pgmFTaxLocationDefault = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TaxCode"
        pgmfTaxCode = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "TaxItem"
        pgmfTaxItem = GenIndex
        GenIndex = GenIndex + 1
        ' DuplicatePayment is an ordinary slot in the sequence. Nothing in this routine gives it
        ' any special handling.
        PgmNamesAR(GenIndex) = "DuplicatePayment"
        pgmFDuplicatePayment = GenIndex
        GenIndex = GenIndex + 1
        ' Shipping comes in three forms: per-line amount, per-line extra by method, and per-line
        ' by order size. Three order-level ShippingAmt slots follow. The handling entries further
        ' down repeat the same pattern.
        PgmNamesAR(GenIndex) = "LineShippingAmt"
        pgmFLineShippingAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineShipMethodExtra"
        pgmFLineShipMethodExtra = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineShipByOrderSize"
        pgmFLineShipByOrderSize = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShippingAmt"
        pgmFShippingAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShippingAmt2"
        pgmFShippingAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShippingAmt3"
        pgmFShippingAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineHandlingAmt"
        pgmFLineHandlingAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineHandlingMethodExtra"
        pgmFLineHandlingMethodExtra = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineHandlingByOrderSize"
        pgmFLineHandlingByOrderSize = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "HandlingAmt"
        pgmFHandlingAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "HandlingAmt2"
        pgmFHandlingAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "HandlingAmt3"
        pgmFHandlingAmt3 = GenIndex
        GenIndex = GenIndex + 1
        ' Class and LineClass keep order-level and line-level values in separate slots. Company,
        ' PONum and the two taxable flags follow them.
        PgmNamesAR(GenIndex) = "Class"
        pgmFClass = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineClass"
        pgmFLineClass = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Company"
        pgmFCompany = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PONum"
        pgmFPONum = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomerIsTaxable"
        pgmFCustomerIsTaxable = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemIsTaxable"
        pgmFItemIsTaxable = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Details"
        pgmFDetails = GenIndex
        GenIndex = GenIndex + 1
        ' The OrderStatus family holds five slots. The last one is advanced on the line after a
        ' blank line, which still follows the write, record, advance pattern.
        PgmNamesAR(GenIndex) = "OrderStatus"
        pgmFOrderStatus = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "OrderStatus2"
        pgmFOrderStatus2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderStatus3"
        pgmFOrderStatus3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderStatus4"
        pgmFOrderStatus4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderStatus5"
        pgmFOrderStatus5 = GenIndex

        ' This advance belongs to OrderStatus5. Without it, ItemStatus would overwrite
        ' OrderStatus5's slot.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemStatus"
        pgmFItemStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemType"
        pgmFItemType = GenIndex
        GenIndex = GenIndex + 1
        ' DiscountCode through DiscountCode20 are twenty consecutive order-level discount code
        ' slots. DiscountCode has no suffix and is counted as the first.
        PgmNamesAR(GenIndex) = "DiscountCode"
        pgmFDiscountCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode2"
        pgmFDiscountCode2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode3"
        pgmFDiscountCode3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode4"
        pgmFDiscountCode4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode5"
        pgmFDiscountCode5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode6"
        pgmFDiscountCode6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode7"
        pgmFDiscountCode7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode8"
        pgmFDiscountCode8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode9"
        pgmFDiscountCode9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode10"
        pgmFDiscountCode10 = GenIndex
        GenIndex = GenIndex + 1

        ' The blank line changes nothing; DiscountCode11 takes the slot right after
        ' DiscountCode10.
        PgmNamesAR(GenIndex) = "DiscountCode11"
        pgmFDiscountCode11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode12"
        pgmFDiscountCode12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode13"
        pgmFDiscountCode13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode14"
        pgmFDiscountCode14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode15"
        pgmFDiscountCode15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode16"
        pgmFDiscountCode16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode17"
        pgmFDiscountCode17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode18"
        pgmFDiscountCode18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode19"
        pgmFDiscountCode19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountCode20"
        pgmFDiscountCode20 = GenIndex
        GenIndex = GenIndex + 1
        ' DiscountAmt through DiscountAmt20 follow the codes directly. DiscountAmt(n) is therefore
        ' exactly twenty slots after DiscountCode(n) while both runs keep twenty entries.
        PgmNamesAR(GenIndex) = "DiscountAmt"
        pgmFDiscountAmt = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "DiscountAmt2"
        pgmFDiscountAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt3"
        pgmFDiscountAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt4"
        pgmFDiscountAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt5"
        pgmFDiscountAmt5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt6"
        pgmFDiscountAmt6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt7"
        pgmFDiscountAmt7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt8"
        pgmFDiscountAmt8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt9"
        pgmFDiscountAmt9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt10"
        pgmFDiscountAmt10 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "DiscountAmt11"
        pgmFDiscountAmt11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt12"
        pgmFDiscountAmt12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt13"
        pgmFDiscountAmt13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt14"
        pgmFDiscountAmt14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt15"
        pgmFDiscountAmt15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt16"
        pgmFDiscountAmt16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt17"
        pgmFDiscountAmt17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt18"
        pgmFDiscountAmt18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt19"
        pgmFDiscountAmt19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountAmt20"
        pgmFDiscountAmt20 = GenIndex
        GenIndex = GenIndex + 1
        ' The per-line discount amounts start here, also twenty entries. LineDiscountAmt and
        ' LineDiscountAmt2 close this visual group before the blank line.
        PgmNamesAR(GenIndex) = "LineDiscountAmt"
        pgmFLineDiscountAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt2"
        pgmFLineDiscountAmt2 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "LineDiscountAmt3"
        pgmFLineDiscountAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt4"
        pgmFLineDiscountAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt5"
        pgmFLineDiscountAmt5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt6"
        pgmFLineDiscountAmt6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt7"
        pgmFLineDiscountAmt7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt8"
        pgmFLineDiscountAmt8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt9"
        pgmFLineDiscountAmt9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt10"
        pgmFLineDiscountAmt10 = GenIndex

        ' This advance belongs to LineDiscountAmt10 even though a blank line separates them.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt11"
        pgmFLineDiscountAmt11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt12"
        pgmFLineDiscountAmt12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt13"
        pgmFLineDiscountAmt13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt14"
        pgmFLineDiscountAmt14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt15"
        pgmFLineDiscountAmt15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt16"
        pgmFLineDiscountAmt16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt17"
        pgmFLineDiscountAmt17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt18"
        pgmFLineDiscountAmt18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt19"
        pgmFLineDiscountAmt19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountAmt20"
        pgmFLineDiscountAmt20 = GenIndex
        GenIndex = GenIndex + 1
        ' Twenty per-line discount code slots follow the per-line amounts.
        PgmNamesAR(GenIndex) = "LineDiscountCode"
        pgmFLineDiscountCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode2"
        pgmFLineDiscountCode2 = GenIndex
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex) = "LineDiscountCode3"
        pgmFLineDiscountCode3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode4"
        pgmFLineDiscountCode4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode5"
        pgmFLineDiscountCode5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode6"
        pgmFLineDiscountCode6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode7"
        pgmFLineDiscountCode7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode8"
        pgmFLineDiscountCode8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode9"
        pgmFLineDiscountCode9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode10"
        pgmFLineDiscountCode10 = GenIndex

        ' This advance belongs to LineDiscountCode10, keeping LineDiscountCode11 on the next free
        ' slot.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode11"
        pgmFLineDiscountCode11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode12"
        pgmFLineDiscountCode12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode13"
        pgmFLineDiscountCode13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode14"
        pgmFLineDiscountCode14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode15"
        pgmFLineDiscountCode15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode16"
        pgmFLineDiscountCode16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode17"
        pgmFLineDiscountCode17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode18"
        pgmFLineDiscountCode18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode19"
        pgmFLineDiscountCode19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineDiscountCode20"
        pgmFLineDiscountCode20 = GenIndex
        GenIndex = GenIndex + 1

        ' DiscountUseItemAmt through DiscountUseItemAmt20 form a fifth run of twenty discount
        ' slots. Their variables use a lower-case f prefix, which does not matter to Visual Basic
        ' name binding.
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt"
        pgmfDiscountUseItemAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt2"
        pgmfDiscountUseItemAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt3"
        pgmfDiscountUseItemAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt4"
        pgmfDiscountUseItemAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt5"
        pgmfDiscountUseItemAmt5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt6"
        pgmfDiscountUseItemAmt6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt7"
        pgmfDiscountUseItemAmt7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt8"
        pgmfDiscountUseItemAmt8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt9"
        pgmfDiscountUseItemAmt9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt10"
        pgmfDiscountUseItemAmt10 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt11"
        pgmfDiscountUseItemAmt11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt12"
        pgmfDiscountUseItemAmt12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt13"
        pgmfDiscountUseItemAmt13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt14"
        pgmfDiscountUseItemAmt14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt15"
        pgmfDiscountUseItemAmt15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt16"
        pgmfDiscountUseItemAmt16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt17"
        pgmfDiscountUseItemAmt17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt18"
        pgmfDiscountUseItemAmt18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt19"
        pgmfDiscountUseItemAmt19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountUseItemAmt20"
        pgmfDiscountUseItemAmt20 = GenIndex


        ' This advance belongs to DiscountUseItemAmt20, which is written just before the two blank
        ' lines.
        GenIndex = GenIndex + 1
        ' Three donation amounts and Terms follow the discount runs.
        PgmNamesAR(GenIndex) = "DonationAmt"
        pgmFDonationAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DonationAmt2"
        pgmFDonationAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DonationAmt3"
        pgmFDonationAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Terms"
        pgmFTerms = GenIndex
        GenIndex = GenIndex + 1
        ' LenProductOther captures the next free slot before the custom fields begin, which is the
        ' slot CustomFldItem01 is about to take.
        Dim LenProductOther As Integer = GenIndex
        ' There are nine CustomFldItem slots and then fifteen CustomFldCust slots, twenty-four
        ' custom fields in one unbroken run.
        PgmNamesAR(GenIndex) = "CustomFldItem01"
        pgmFCustomFldItem01 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem02"
        pgmFCustomFldItem02 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem03"
        pgmFCustomFldItem03 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem04"
        pgmFCustomFldItem04 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem05"
        pgmFCustomFldItem05 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem06"
        pgmFCustomFldItem06 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem07"
        pgmFCustomFldItem07 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem08"
        pgmFCustomFldItem08 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldItem09"
        pgmFCustomFldItem09 = GenIndex
        GenIndex = GenIndex + 1
        ' The customer custom fields continue straight on from CustomFldItem09, so CustomFldCust01
        ' is CustomFldItem01 + 9.
        PgmNamesAR(GenIndex) = "CustomFldCust01"
        pgmFCustomFldCust01 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust02"
        pgmFCustomFldCust02 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust03"
        pgmFCustomFldCust03 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust04"
        pgmFCustomFldCust04 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust05"
        pgmFCustomFldCust05 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust06"
        pgmFCustomFldCust06 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust07"
        pgmFCustomFldCust07 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust08"
        pgmFCustomFldCust08 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust09"
        pgmFCustomFldCust09 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust10"
        pgmFCustomFldCust10 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust11"
        pgmFCustomFldCust11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust12"
        pgmFCustomFldCust12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust13"
        pgmFCustomFldCust13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust14"
        pgmFCustomFldCust14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustomFldCust15"
        pgmFCustomFldCust15 = GenIndex
        GenIndex = GenIndex + 1
        ' At this point GenIndex is the next free slot after CustomFldCust15, which equals
        ' LenProductOther + 24. LenProductOtherInd is therefore always 25, the custom-field count
        ' plus one. For example, if CustomFldItem01 took slot 422, GenIndex is 446 and 446 - 422 +
        ' 1 = 25.
        Dim LenProductOtherInd As Integer = GenIndex - LenProductOther + 1
        ' ItemRetailPrice takes the slot that GenIndex held when LenProductOtherInd was computed.
        PgmNamesAR(GenIndex) = "ItemRetailPrice"
        pgmFItemRetailPrice = GenIndex
        GenIndex = GenIndex + 1
        ' Five TrnsType slots come before CheckNum, then three OtherAmt and three AnotherAmt
        ' slots.
        PgmNamesAR(GenIndex) = "TrnsType"
        pgmFTrnsType = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrnsType2"
        pgmFTrnsType2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrnsType3"
        pgmFTrnsType3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrnsType4"
        pgmFTrnsType4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrnsType5"
        pgmFTrnsType5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CheckNum"
        pgmFCheckNum = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OtherAmt"
        pgmFOtherAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OtherAmt2"
        pgmFOtherAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OtherAmt3"
        pgmFOtherAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AnotherAmt"
        pgmFAnotherAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AnotherAmt2"
        pgmFAnotherAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AnotherAmt3"
        pgmFAnotherAmt3 = GenIndex
        GenIndex = GenIndex + 1
        ' Three LineCost slots are followed by three LineCostAmt slots, keeping unit cost and
        ' extended cost apart.
        PgmNamesAR(GenIndex) = "LineCost"
        pgmFLineCost = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineCost2"
        pgmFLineCost2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineCost3"
        pgmFLineCost3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineCostAmt"
        pgmFLineCostAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineCostAmt2"
        pgmFLineCostAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineCostAmt3"
        pgmFLineCostAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Vendor"
        pgmFVendor = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SysDateTime"
        pgmFSysDateTime = GenIndex
        GenIndex = GenIndex + 1
        ' OrderID is advanced on the line after the blank line. OrderRealID and
        ' ClientMarketPlaceOrderId then follow as separate slots.
        PgmNamesAR(GenIndex) = "OrderID"
        pgmFOrderID = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderRealID"
        pgmFOrderRealID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ClientMarketPlaceOrderId"
        pgmFClientMarketPlaceOrderID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderTableName"
        pgmFOrderTableName = GenIndex
        GenIndex = GenIndex + 1
        ' The DB-prefixed entries are ordinary slots in the same sequence. They get a number the
        ' same way as every other name.
        PgmNamesAR(GenIndex) = "DBTabNameOrders"
        pgmFDBTabNameOrders = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBTabNameOrderDate"
        pgmFDBTabNameOrderDate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderDate"
        pgmFOrderDate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemCategory"
        pgmFItemCategory = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineTrackingNo"
        pgmFLineTrackingNo = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TrackingNo"
        pgmfTrackingNo = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBOrderDate"
        pgmFDBOrderDate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBOrderID"
        pgmFDBOrderID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBOrderNo"
        pgmFDBOrderNo = GenIndex
        GenIndex = GenIndex + 1
        ' The header text "DBDateTimeNm" is recorded in pgmfDBDateTime. The string carries an
        ' extra suffix that the variable does not.
        PgmNamesAR(GenIndex) = "DBDateTimeNm"
        pgmfDBDateTime = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "GiftMsg"
        pgmFGiftMsg = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShipItemAppend"
        pgmFShipItemAppend = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShippingDetails"
        pgmFShippingDetails = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DiscountDetails"
        pgmFDiscountDetails = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentDetails"
        pgmFPaymentDetails = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PriceType"
        pgmFPriceType = GenIndex
        GenIndex = GenIndex + 1
        ' CX0 keeps its own name. The nine entries after it are stored in pgmFCX1 to pgmFCX9.
        PgmNamesAR(GenIndex) = "CX0"
        pgmFCX0 = GenIndex
        GenIndex = GenIndex + 1
        ' From here the header text and the variable differ. ZoneNo is recorded in pgmFCX1,
        ' DistrictNo in pgmFCX2, and so on up to SectionNo in pgmFCX9. The CX number matches each
        ' entry's distance from CX0.
        PgmNamesAR(GenIndex) = "ZoneNo"
        pgmFCX1 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DistrictNo"
        pgmFCX2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "RegionNo"
        pgmFCX3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "RepNo"
        pgmFCX4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ControlNo"
        pgmFCX5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TerminalNo"
        pgmFCX6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CenterNo"
        pgmFCX7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "AreaNo"
        pgmFCX8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SectionNo"
        pgmFCX9 = GenIndex
        GenIndex = GenIndex + 1
        ' CCkey is advanced on the line after the blank line, as with the other split entries.
        PgmNamesAR(GenIndex) = "CCkey"
        pgmFCCkey = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustType"
        pgmfCustType = GenIndex
        GenIndex = GenIndex + 1
        ' HorizontalLineFlds and ItemsStart are ordinary slots in this sequence. This routine
        ' gives them no extra treatment.
        PgmNamesAR(GenIndex) = "HorizontalLineFlds"
        pgmFHorizontalLineFlds = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemsStart"
        pgmFItemsStart = GenIndex
        'provide name and fld no
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ResaleNo"
        pgmFResaleNo = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Salutation"
        pgmFSalutation = GenIndex
        GenIndex = GenIndex + 1
        ' DBPrefix and DBNameQBImportedFlag come between Salutation and CustAccntNo, each with its
        ' own slot.
        PgmNamesAR(GenIndex) = "DBPrefix"
        pgmfDBPrefix = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameQBImportedFlag"
        pgmfDBNameQBImportedFlag = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CustAccntNo"
        pgmfCustAccntNo = GenIndex
        'provide name and fld no
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SpecialProcess"
        pgmfSpecialProcess = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBType"
        pgmFDBType = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Mobile"
        pgmfMobile = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Pager"
        pgmfPager = GenIndex
        GenIndex = GenIndex + 1
        ' DBOrderTime and OrderTime follow the paging and mobile phone slots. They are distinct
        ' from the DBOrderDate and OrderDate slots earlier.
        PgmNamesAR(GenIndex) = "DBOrderTime"
        pgmFDBOrderTime = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderTime"
        pgmFOrderTime = GenIndex
        GenIndex = GenIndex + 1
        ' PaymentAmt and PayAmt are separate slots despite the similar text. Each can be matched
        ' to a different column.
        PgmNamesAR(GenIndex) = "PaymentAmt"
        pgmFPaymentAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PayAmt"
        pgmFPayAmt = GenIndex
        GenIndex = GenIndex + 1
        ' Five order-level FeeAmt slots are followed by five per-line LineFeeAmt slots.
        PgmNamesAR(GenIndex) = "FeeAmt"
        pgmFFeeAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "FeeAmt2"
        pgmFFeeAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "FeeAmt3"
        pgmFFeeAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "FeeAmt4"
        pgmFFeeAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "FeeAmt5"
        pgmFFeeAmt5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineFeeAmt"
        pgmFLineFeeAmt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineFeeAmt2"
        pgmFLineFeeAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineFeeAmt3"
        pgmFLineFeeAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineFeeAmt4"
        pgmFLineFeeAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineFeeAmt5"
        pgmFLineFeeAmt5 = GenIndex
        GenIndex = GenIndex + 1
        ' Weight per item, extended weight, order weight and unit of measure come next, then three
        ' currency slots.
        PgmNamesAR(GenIndex) = "LineWeightItem"
        pgmFLineWeightItem = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineWeightExt"
        pgmFLineWeightExt = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "WeightOrder"
        pgmFWeightOrder = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "WeightUOM"
        pgmfWeightUOM = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Currency"
        pgmFCurrency = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CurrencyCode"
        pgmFCurrencyCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CurrencyName"
        pgmfCurrencyName = GenIndex
        'ItemPrice2,3,4... to F
        GenIndex = GenIndex + 1
        ' The ItemPrice family starts at suffix 2 and runs 2 to 9, then A to F: fourteen slots. No
        ' ItemPrice entry without a suffix is created here.
        PgmNamesAR(GenIndex) = "ItemPrice2"
        pgmFItemPrice2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice3"
        pgmFItemPrice3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice4"
        pgmFItemPrice4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice5"
        pgmFItemPrice5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice6"
        pgmFItemPrice6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice7"
        pgmFItemPrice7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice8"
        pgmFItemPrice8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPrice9"
        pgmFItemPrice9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceA"
        pgmFItemPriceA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceB"
        pgmFItemPriceB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceC"
        pgmFItemPriceC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceD"
        pgmFItemPriceD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceE"
        pgmFItemPriceE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemPriceF"
        pgmFItemPriceF = GenIndex
        ' This advance after ItemPriceF leaves GenIndex free for ItemAmt2. The same
        ' advance-before-block arrangement repeats for the ItemQty and ItemDesc families.
        GenIndex = GenIndex + 1
        'ItemAmt2,3,4... to F
        PgmNamesAR(GenIndex) = "ItemAmt2"
        pgmFItemAmt2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt3"
        pgmFItemAmt3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt4"
        pgmFItemAmt4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt5"
        pgmFItemAmt5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt6"
        pgmFItemAmt6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt7"
        pgmFItemAmt7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt8"
        pgmFItemAmt8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmt9"
        pgmFItemAmt9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtA"
        pgmFItemAmtA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtB"
        pgmFItemAmtB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtC"
        pgmFItemAmtC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtD"
        pgmFItemAmtD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtE"
        pgmFItemAmtE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemAmtF"
        pgmFItemAmtF = GenIndex
        GenIndex = GenIndex + 1
        ' ItemQty2 to F
        PgmNamesAR(GenIndex) = "ItemQty2"
        ' ItemQty2 through ItemQtyF take fourteen slots, the same count and suffix order as
        ' ItemPrice and ItemAmt. ItemQtyN is therefore ItemAmtN + 14 and ItemPriceN + 28.
        pgmFItemQty2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty3"
        pgmFItemQty3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty4"
        pgmFItemQty4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty5"
        pgmFItemQty5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty6"
        pgmFItemQty6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty7"
        pgmFItemQty7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty8"
        pgmFItemQty8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQty9"
        pgmFItemQty9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyA"
        pgmFItemQtyA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyB"
        pgmFItemQtyB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyC"
        pgmFItemQtyC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyD"
        pgmFItemQtyD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyE"
        pgmFItemQtyE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemQtyF"
        pgmFItemQtyF = GenIndex
        GenIndex = GenIndex + 1
        'ItemDesc2 to ItemDescF
        PgmNamesAR(GenIndex) = "ItemDesc2"
        ' ItemDesc2 through ItemDescF are the fourth fourteen-slot family. ItemDescN is ItemPriceN
        ' + 42 while none of the four families changes size.
        pgmFItemDesc2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc3"
        pgmFItemDesc3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc4"
        pgmFItemDesc4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc5"
        pgmFItemDesc5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc6"
        pgmFItemDesc6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc7"
        pgmFItemDesc7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc8"
        pgmFItemDesc8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDesc9"
        pgmFItemDesc9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescA"
        pgmFItemDescA = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescB"
        pgmFItemDescB = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescC"
        pgmFItemDescC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescD"
        pgmFItemDescD = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescE"
        pgmFItemDescE = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemDescF"
        pgmFItemDescF = GenIndex
        GenIndex = GenIndex + 1
        ' UPC, ItemTitle, Associate and Cashier sit between the item families and the instruction
        ' slots.
        PgmNamesAR(GenIndex) = "UPC"
        pgmFUPC = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemTitle"
        pgmfItemTitle = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Associate"
        pgmFAssociate = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Cashier"
        pgmFCashier = GenIndex
        GenIndex = GenIndex + 1
        ' Instructions through Instructions9 are nine consecutive slots. Instructions has no
        ' suffix.
        PgmNamesAR(GenIndex) = "Instructions"
        pgmFInstructions = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions2"
        pgmFInstructions2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions3"
        pgmFInstructions3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions4"
        pgmFInstructions4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions5"
        pgmFInstructions5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions6"
        pgmFInstructions6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions7"
        pgmFInstructions7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions8"
        pgmFInstructions8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Instructions9"
        pgmFInstructions9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PromoCode"
        pgmFPromoCode = GenIndex
        GenIndex = GenIndex + 1
        ' The next run of DB-prefixed inventory and product entries are ordinary slots, numbered
        ' by position like the rest.
        PgmNamesAR(GenIndex) = "DBTabNameInventory"
        pgmFDBTabNameInventory = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameQtyOH"
        pgmFDBNameQtyOH = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNamePrice"
        pgmFDBNamePrice = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameQtyONSO"
        pgmFDBNameQtyONSO = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameQtyPO"
        pgmFDBNameQtyPO = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameProductID"
        pgmFDBNameProductID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBProductID"
        pgmFDBProductID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameInventoryProductID"
        pgmFDBNameInventoryProductID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameInventoryLinkID"
        pgmFDBNameInventoryLinkID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBTABNameProducts"
        pgmFDBTABNameProducts = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameProductCode"
        pgmFDBNameProductCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ProductCode"
        pgmFProductCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameLineID"
        pgmfDBNameLineID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentMethodOther"
        pgmFPaymentMethodOther = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DepositTo"
        pgmFDepositTo = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DepositToOther"
        pgmFDepositToOther = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CheckDetails"
        pgmFCheckDetails = GenIndex
        GenIndex = GenIndex + 1
        ' The header text "DBNameProductOptionsVariants" is recorded in
        ' pgmFDBNameProductOptionVariantID. The string and the variable name do not match word for
        ' word.
        PgmNamesAR(GenIndex) = "DBNameProductOptionsVariants"
        pgmFDBNameProductOptionVariantID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameProductOptionID"
        pgmFDBNameProductOptionID = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBTABNameProductOptionVariants"
        pgmFDBTABNameProductOptionVariants = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBTABNameProductOptionsDesc"
        pgmFDBTABNameProductOptionsDesc = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBTabNameSuppliers"
        pgmFDBTabNameSuppliers = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DBNameSuppliersID"
        pgmfDBNameSuppliersID = GenIndex
        GenIndex = GenIndex + 1
        ' ExtrasCtl and LineExtras come first, followed by attribute, size, order type,
        ' department, status and tax lookup slots.
        PgmNamesAR(GenIndex) = "ExtrasCtl"
        pgmFExtrasCtl = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "LineExtras"
        pgmFLineExtras = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Attribute"
        pgmFAttribute = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Size"
        pgmFSize = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderType"
        pgmFOrderType = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Department"
        pgmFDepartment = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "DepartmentCode"
        pgmFDepartmentCode = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SOStatus"
        pgmFSOStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "TaxGenericLookupFld"
        pgmFTaxGenericLookupFld = GenIndex
        GenIndex = GenIndex + 1
        ' Length, Width and Height are three consecutive slots, followed by the item-active flag.
        PgmNamesAR(GenIndex) = "Length"
        pgmFLength = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Width"
        pgmFWidth = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Height"
        pgmFHeight = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ItemActive"
        pgmFItemActive = GenIndex
        GenIndex = GenIndex + 1
        ' Image through Image29 fill twenty-nine consecutive slots. ImageIndex through
        ' ImageIndex29 follow immediately, so ImageIndexN is always ImageN + 29 while both runs
        ' keep twenty-nine entries.
        PgmNamesAR(GenIndex) = "Image"
        pgmFImage = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image2"
        pgmFImage2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image3"
        pgmFImage3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image4"
        pgmFImage4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image5"
        pgmFImage5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image6"
        pgmFImage6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image7"
        pgmFImage7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image8"
        pgmFImage8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image9"
        pgmFImage9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image10"
        pgmFImage10 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image11"
        pgmFImage11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image12"
        pgmFImage12 = GenIndex

        ' This advance belongs to Image12, which is written before the blank line.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image13"
        pgmFImage13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image14"
        pgmFImage14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image15"
        pgmFImage15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image16"
        pgmFImage16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image17"
        pgmFImage17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image18"
        pgmFImage18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image19"
        pgmFImage19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image20"
        pgmFImage20 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image21"
        pgmFImage21 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image22"
        pgmFImage22 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image23"
        pgmFImage23 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image24"
        pgmFImage24 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image25"
        pgmFImage25 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image26"
        pgmFImage26 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image27"
        pgmFImage27 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image28"
        pgmFImage28 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "Image29"
        pgmFImage29 = GenIndex
        GenIndex = GenIndex + 1

        ' ImageIndex takes the slot right after Image29, because the advance just above already
        ' moved past Image29.
        PgmNamesAR(GenIndex) = "ImageIndex"
        pgmFImageIndex = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex2"
        pgmFImageIndex2 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex3"
        pgmFImageIndex3 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex4"
        pgmFImageIndex4 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex5"
        pgmFImageIndex5 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex6"
        pgmFImageIndex6 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex7"
        pgmFImageIndex7 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex8"
        pgmFImageIndex8 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex9"
        pgmFImageIndex9 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex10"
        pgmFImageIndex10 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex11"
        pgmFImageIndex11 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex12"
        pgmFImageIndex12 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex13"
        pgmFImageIndex13 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex14"
        pgmFImageIndex14 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex15"
        pgmFImageIndex15 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex16"
        pgmFImageIndex16 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex17"
        pgmFImageIndex17 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex18"
        pgmFImageIndex18 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex19"
        pgmFImageIndex19 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex20"
        pgmFImageIndex20 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex21"
        pgmFImageIndex21 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex22"
        pgmFImageIndex22 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex23"
        pgmFImageIndex23 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex24"
        pgmFImageIndex24 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex25"
        pgmFImageIndex25 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex26"
        pgmFImageIndex26 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex27"
        pgmFImageIndex27 = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex28"
        pgmFImageIndex28 = GenIndex

        ' This advance belongs to ImageIndex28.
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ImageIndex29"
        pgmFImageIndex29 = GenIndex

        GenIndex = GenIndex + 1
        ' Each of these last write-then-advance entries has its advance placed just before it, so
        ' each pair is still one slot apart.
        PgmNamesAR(GenIndex) = "MPN"
        pgmFMPN = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "SerialNo"
        pgmFSerialNo = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "QTYonHand"
        pgmfQTYonHand = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "WareHouse"
        pgmFWareHouse = GenIndex

        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "UOM"
        pgmFUOM = GenIndex
        'added on 4/23
        GenIndex = GenIndex + 1
        ' PaymentDate and the four state entries that follow use the same write-then-advance
        ' pattern.
        PgmNamesAR(GenIndex) = "PaymentDate"
        pgmFPaymentDate = GenIndex
        'added on 4/27
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "OrderStateStatus"
        pgmFOrderStateStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "CheckOutStatus"
        pgmFCheckOutStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "PaymentStatus"
        pgmFPaymentStatus = GenIndex
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex) = "ShippingStatus"
        pgmFShippingStatus = GenIndex
        ' This advance leaves GenIndex on the next free slot, which becomes the base for the block
        ' below.
        GenIndex = GenIndex + 1
        ' The order flips here: the slot number is set first and the name is written through it.
        ' Offsets GenIndex to GenIndex+8 are used directly, so LineRetailPrice takes the base slot
        ' and ComponentParentID takes the base plus 8.
        pgmFLineRetailPrice = GenIndex
        PgmNamesAR(pgmFLineRetailPrice) = "LineRetailPrice"
        pgmFItemTakeItPrice = GenIndex + 1
        PgmNamesAR(pgmFItemTakeItPrice) = "ItemTakeItPrice"
        pgmFItemStartingPrice = GenIndex + 2
        PgmNamesAR(pgmFItemStartingPrice) = "ItemStartingPrice"
        pgmFItemBuyItNowPrice = GenIndex + 3
        PgmNamesAR(pgmFItemBuyItNowPrice) = "ItemBuyItNowPrice"
        pgmFAuctionTitle = GenIndex + 4
        PgmNamesAR(pgmFAuctionTitle) = "AuctionTitle"
        pgmFAuctionSubTitle = GenIndex + 5
        PgmNamesAR(pgmFAuctionSubTitle) = "AuctionSubTitle"
        pgmFDescInStore = GenIndex + 6
        PgmNamesAR(pgmFDescInStore) = "DescInStore"
        pgmFIsComponent = GenIndex + 7
        PgmNamesAR(pgmFIsComponent) = "IsComponent"
        pgmFComponentParentID = GenIndex + 8
        PgmNamesAR(pgmFComponentParentID) = "ComponentParentID"
        ' Adding 8 rather than 9 leaves GenIndex on ComponentParentID, the last slot used, not the
        ' next free one. Every entry below writes at GenIndex + 1, so the two styles must not be
        ' mixed, or a slot is skipped or overwritten.
        GenIndex = GenIndex + 8
        'end of add 4/27
        'added 5/5
        PgmNamesAR(GenIndex + 1) = "DBCustId"
        ' DBCustId, CustId and StoreNo take offsets 1 to 3 from the last used slot. The advance by
        ' 3 then moves GenIndex onto StoreNo.
        pgmFDBCustId = GenIndex + 1
        PgmNamesAR(GenIndex + 2) = "CustId"
        pgmFCustId = GenIndex + 2
        PgmNamesAR(GenIndex + 3) = "StoreNo"
        pgmFStoreNo = GenIndex + 3
        GenIndex = GenIndex + 3
        'end add 5/5

        'added 5/7
        PgmNamesAR(GenIndex + 1) = "PaymentID"
        ' Single entries take GenIndex + 1 and then advance by one, so GenIndex always ends on the
        ' entry just written.
        pgmFPaymentID = GenIndex + 1
        GenIndex = GenIndex + 1
        'end add 5/7
        'added 6/10
        PgmNamesAR(GenIndex + 1) = "ItemCond"
        pgmFItemCond = GenIndex + 1
        GenIndex = GenIndex + 1
        'end of add 6/10
        'add 6/29
        PgmNamesAR(GenIndex + 1) = "Comments"
        ' The nine comment slots take offsets 1 through 9. The advance of 9 must always equal the
        ' highest offset, or the next entry would overwrite a comment slot or leave a gap.
        pgmFComments = GenIndex + 1
        PgmNamesAR(GenIndex + 2) = "Comments2"
        pgmFComments2 = GenIndex + 2
        PgmNamesAR(GenIndex + 3) = "Comments3"
        pgmFComments3 = GenIndex + 3
        PgmNamesAR(GenIndex + 4) = "Comments4"
        pgmFComments4 = GenIndex + 4
        PgmNamesAR(GenIndex + 5) = "Comments5"
        pgmFComments5 = GenIndex + 5
        PgmNamesAR(GenIndex + 6) = "Comments6"
        pgmFComments6 = GenIndex + 6
        PgmNamesAR(GenIndex + 7) = "Comments7"
        pgmFComments7 = GenIndex + 7
        PgmNamesAR(GenIndex + 8) = "Comments8"
        pgmFComments8 = GenIndex + 8
        PgmNamesAR(GenIndex + 9) = "Comments9"
        pgmFComments9 = GenIndex + 9
        GenIndex = GenIndex + 9
        'end of add 6/29
        'added 7/6
        PgmNamesAR(GenIndex + 1) = "LinePriceIfNotBlank"
        ' LinePriceIfNotBlank takes the single slot after Comments9.
        pgmFLinePriceIfNotBlank = GenIndex + 1
        GenIndex = GenIndex + 1
        'end of add 7/6

        'added 7/15
        PgmNamesAR(GenIndex + 1) = "ProductParentID"
        ' ProductParentID follows in the same style. The blank line before the advance does not
        ' change the pairing.
        pgmFProductParentID = GenIndex + 1

        GenIndex = GenIndex + 1
        'end of add 7/15

        'added 8/29 PAYM
        PgmNamesAR(GenIndex + 1) = "Source"
        ' Source takes the next slot, and GenIndex moves onto it.
        pgmFSource = GenIndex + 1

        GenIndex = GenIndex + 1
        'end of add 8/29

        'add 9/22
        PgmNamesAR(GenIndex + 1) = "AddressTypeId"
        ' The two address-type slots take offsets 1 and 2, and the advance by 2 lands GenIndex on
        ' AddressTypeId2.
        pgmfAddressTypeId = GenIndex + 1
        PgmNamesAR(GenIndex + 2) = "AddressTypeId2"
        pgmfAddressTypeId2 = GenIndex + 2
        GenIndex = GenIndex + 2
        'end add 9/22
        'add 12/14/16
        PgmNamesAR(GenIndex + 1) = "AmountType"
        ' AmountType and AmountDesc follow the same two-offset pattern.
        pgmFAmountType = GenIndex + 1
        PgmNamesAR(GenIndex + 2) = "AmountDesc"
        pgmFAmountDesc = GenIndex + 2
        GenIndex = GenIndex + 2
        'end

        PgmNamesAR(GenIndex + 1) = "SettlementID"
        ' SettlementID and ReportID are written one after the other, each followed by its own
        ' advance.
        pgmFSettlementID = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "ReportID"
        pgmFReportID = GenIndex + 1
        GenIndex = GenIndex + 1

        ' FulFillMentSource keeps its mixed-case header text exactly as written.
        PgmNamesAR(GenIndex + 1) = "FulFillMentSource"
        pgmFFulFillMentSource = GenIndex + 1
        GenIndex = GenIndex + 1


        ' Five deposit and batch slots follow: deposit date, start date, end date, batch amount
        ' and deposit amount.
        PgmNamesAR(GenIndex + 1) = "DepDate"
        pgmFDepDate = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "StartDate"
        pgmFStartDate = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "EndDate"
        pgmFEndDate = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "BatchAmt"
        pgmFBatchAmt = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "DepAmt"
        pgmFDepAmt = GenIndex + 1
        GenIndex = GenIndex + 1

        ' CopyToPrevIfThere is an ordinary slot here; nothing in this routine acts on it.
        PgmNamesAR(GenIndex + 1) = "CopyToPrevIfThere"
        pgmFCopyToPrevIfThere = GenIndex + 1
        GenIndex = GenIndex + 1

        ' SKU and ALU each take one slot, followed by MarketPlace.
        PgmNamesAR(GenIndex + 1) = "SKU"
        pgmFSKU = GenIndex + 1
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex + 1) = "ALU"
        pgmFALU = GenIndex + 1
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex + 1) = "MarketPlace"
        pgmFMarketPlace = GenIndex + 1
        GenIndex = GenIndex + 1

        ' Contact and Contact2 are followed directly by StoreCreditAmt, with no gap.
        PgmNamesAR(GenIndex + 1) = "Contact"
        pgmFContact = GenIndex + 1
        GenIndex = GenIndex + 1

        PgmNamesAR(GenIndex + 1) = "Contact2"
        pgmFContact2 = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "StoreCreditAmt"
        pgmFStoreCreditAmt = GenIndex + 1
        GenIndex = GenIndex + 1

        ' StoreVersion, DoneCtlOtherFld and StatusCode follow in the same one-slot style.
        PgmNamesAR(GenIndex + 1) = "StoreVersion"
        pgmFStoreVersion = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "DoneCtlOtherFld"
        pgmfDoneCtlOtherFld = GenIndex + 1
        GenIndex = GenIndex + 1
        PgmNamesAR(GenIndex + 1) = "StatusCode"
        pgmfStatusCode = GenIndex + 1
        GenIndex = GenIndex + 1
        ' The header text "ShipToStore" is recorded in pgmfShipToStoreNo. The variable carries a
        ' suffix that the text does not.
        PgmNamesAR(GenIndex + 1) = "ShipToStore"
        pgmfShipToStoreNo = GenIndex + 1
        GenIndex = GenIndex + 1
        ' Manufacturer is the last real name. New names belong between it and DummyLastxxx, in the
        ' same write-at-plus-one, advance-by-one style.
        PgmNamesAR(GenIndex + 1) = "Manufacturer"
        pgmfManufacturer = GenIndex + 1
        GenIndex = GenIndex + 1
        ' DummyLastxxx gets no slot variable. GenIndex moves onto it, and the decrement below
        ' drops it from the count, so it always sits one past PgmNamesNMax. PgmNamesAR must
        ' already have room for this index, since this routine never resizes it.
        PgmNamesAR(GenIndex + 1) = "DummyLastxxx"
        GenIndex = GenIndex + 1


        ' This confirms that slot 0 holds the first name. If it does not, execution halts in the
        ' debugger only when MyTesting is set; otherwise the routine carries on.
        If PgmNamesAR(0) <> "InvItem" Then
            If MyTesting Then
                Stop
            End If
        End If

        ' The final counter is compared against a fixed bound. Exceeding it has an effect only
        ' under MyTesting, where Stop halts execution.
        If GenIndex > 4165 Then
            If MyTesting Then
                Stop
            End If
        End If

        ' Stepping back one turns the dummy entry's index into the index of Manufacturer, the
        ' highest real slot.
        GenIndex = GenIndex - 1
        ' PgmNamesNMax and PgmNamesFmax both hold the highest valid index, not a count. A loop
        ' from 0 To PgmNamesNMax visits every real name, and the number of names is PgmNamesNMax +
        ' 1.
        PgmNamesNMax = GenIndex
        PgmNamesFmax = GenIndex
        ' FldsMax is only ever raised here, never lowered. NameTabMaxEn is updated only when
        ' FldsMax grows; if FldsMax is already at least this large, both keep their earlier
        ' values.
        If GenIndex > FldsMax Then
            FldsMax = GenIndex
            NameTabMaxEn = FldsMax
        End If

        ' ReDim without Preserve discards any earlier contents, so each call resets TheNdxAR. The
        ' upper bound GenIndex + 3 gives GenIndex + 4 elements, three more than the highest name
        ' index. With Manufacturer at 754, for example, the bounds are 0 to 757.
        ReDim TheNdxAR(GenIndex + 3)
        ' TheLitsAR is resized to the same bounds as TheNdxAR, and its string elements start as
        ' Nothing.
        ReDim TheLitsAR(GenIndex + 3)
        Dim MaxIndex As Integer
        ' Taking the bound from UBound rather than recomputing GenIndex + 3 keeps the loop matched
        ' to the array's real size, including the three spare slots.
        MaxIndex = UBound(TheNdxAR)
        ' GenIndex is reused as the loop variable. Its value after the loop is not read again.
        For GenIndex = 0 To MaxIndex
            ' Every slot, spare ones included, starts at -1010. No real slot number can take that
            ' value, because every number assigned above is zero or more.
            TheNdxAR(GenIndex) = -1010
        Next
        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
DoneSub:
        ' The error number and text are copied at once into Ern and Erd, before any other
        ' statement can change Err. For example, an index past the end of PgmNamesAR gives number
        ' 9 and its "Subscript out of range" text.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Load Pgm Names New Err=" & Ern & " " & Erd
        If MyTesting = True Then
            ' Under MyTesting, Stop halts execution and Resume then re-runs the failing statement.
            ' DoErrors is therefore reached only when MyTesting is False.
            Stop : Resume
        End If
        ' Msg carries the routine label plus Ern and Erd. It is handed to DoErrors, and the
        ' routine then ends without finishing the later entries, the counters or the TheNdxAR
        ' setup.
        DoErrors(Msg)
    End Sub        'LoadPgmName


End Module   'Module  CommonHeadingsM
