Partial Public Class frmusers
    Inherits System.Windows.Forms.Form

#Region "PRIVATE METHODS"

    ''' <summary>
    ''' Ticks the boxes in TreeView1 that match the operation codes saved for the user in txtId
    ''' under the company in frmParent.CoyCode. This routine only ever sets Checked to True and
    ''' never clears a box. Any tick left from an earlier load stays unless the tree is reset before
    ''' this is called. Each row is tested against every code below, and all the codes are distinct,
    ''' so a row ticks at most one box. A code that matches nothing ticks nothing. A repeated row
    ''' just ticks the same box again, so neither row order nor duplicates change the result.
    ''' </summary>
    Private Sub RetrivePermissions()

        'retrieve old permissions from the Permissions table
        Dim m_dtrow As DataRow = Nothing
        ' Holds the query text built below. It is typed Object, not String, and its only use is as
        ' the first argument to DBCONN.LoadDataset, so the joined string is passed on through it
        ' unchanged.
        Dim m_CmdStr As Object
        ' Receives what DBCONN.LoadDataset produces. Only its first table is read, and the loop
        ' walks that table's rows by position, from 0 up to Count - 1.
        Dim m_dataset As DataSet
        ' Single quotes in the typed id are doubled so the whole id stays inside its SQL string
        ' literal. For example, an id typed as ab'c is sent as 'ab''c'. The query returns one row
        ' per granted operation, and only the Operations column is read below.
        m_CmdStr = " 01" & "select Operations from Permissions where CompanyCode='" & frmParent.CoyCode & "' " & "and UserId='" & Replace(txtId.Text, "'", "''") & "'"
        ' A local DataSet already starts as Nothing on each call, so this assignment only makes
        ' plain that the dataset must come from the call below and from nowhere else.
        m_dataset = Nothing
        ' m_dataset is set to Nothing just before this call and must come back filled. If it is
        ' still Nothing afterwards, reading Tables(0) on the next line raises a
        ' NullReferenceException.
        Call DBCONN.LoadDataset(m_CmdStr, m_dataset, "", "M")
        ' A user with no saved permissions gives an empty table. The loop body then never runs,
        ' and the tree keeps whatever ticks it already had.
        For i = 0 To m_dataset.Tables(0).Rows.Count - 1
            ' m_dtrow is reassigned once per row. Each test below indexes it by the column name
            ' Operations, so the value is looked up again for every comparison rather than read
            ' once. The comparisons are late-bound Object-to-String equality and follow the
            ' project's Option Compare setting. A stored value with extra leading or trailing
            ' spaces differs from every listed code and ticks nothing.
            m_dtrow = m_dataset.Tables(0).Rows(i)

            ' A code ticks a box only when it equals one of the strings below in full. A parent's
            ' code plus an unknown suffix, such as SAFlUsersX, ticks neither the parent nor any
            ' child. Each code is built from its parent's code plus a suffix, and the node indexes
            ' follow the same path. For example, SA is root 0, SAFl is its child 0, SAFlUsers is
            ' that node's child 0, and SAFlUsersENQ is child 0 below that. A parent code ticks
            ' only the parent box, so each child needs a row of its own.
            If m_dtrow("Operations") = "SA" Then
                ' Administration is handled with no guard, so the tree must always have a root
                ' node at position 0. Setting Checked from code raises the tree's BeforeCheck and
                ' AfterCheck events with TreeViewAction.Unknown. Any check handler on TreeView1
                ' therefore runs once for every box ticked in this loop. Every index here must
                ' exist when the tree is built. Otherwise the TreeNodeCollection indexer throws
                ' ArgumentOutOfRangeException, which ends the loop, and rows after that one tick
                ' nothing.
                TreeView1.Nodes(0).Checked = True
            End If

            ' Exact matching keeps SA and SAFl apart. A SAFl row fails the SA test above because
            ' the two strings differ, so it ticks only Nodes(0).Nodes(0) and leaves the
            ' administration root as it was.
            If m_dtrow("Operations") = "SAFl" Then
                TreeView1.Nodes(0).Nodes(0).Checked = True
            End If

            ' SAFlUsers sits three levels down: root 0, SAFl 0, Users 0. The Users and Ut codes
            ' share the opening SAFlU, but each is compared as a whole string, so neither ticks
            ' the other's box.
            If m_dtrow("Operations") = "SAFlUsers" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(0).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlUsersENQ" Then
                ' Under Users and EntDef the children sit at fixed positions: ENQ at 0, DAT at 1,
                ' MOD at 2 and List at 3. Inserting or reordering a child in the tree moves every
                ' later index, and the wrong box would then be ticked.
                TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(0).Checked = True
            End If

            ' Ticking DAT changes neither ENQ and MOD beside it nor Users above it. The TreeView
            ' does not carry a tick to a node's parent or siblings by itself. A user who holds
            ' only this row therefore shows one ticked leaf under an unticked parent, unless a
            ' check handler on TreeView1 changes that.
            If m_dtrow("Operations") = "SAFlUsersDAT" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(1).Checked = True
            End If

            ' SAFlUsersMOD resolves to 0, 0, 0, 2, the third child under Users. The List test
            ' below uses index 3, so Users must hold at least four children for that test to
            ' succeed.
            If m_dtrow("Operations") = "SAFlUsersMOD" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(2).Checked = True
            End If

            ' SAFlUsersList resolves to 0, 0, 0, 3. Together with SAFlEntDefList it uses the
            ' highest index at the fourth level of the administration branch.
            If m_dtrow("Operations") = "SAFlUsersList" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(3).Checked = True
            End If

            ' SAFlEntDef moves one step to the right at the third level, to 0, 0, 1. Its four
            ' children line up one for one with those of Users, so a SAFlEntDef row and a
            ' SAFlUsers row tick sibling boxes.
            If m_dtrow("Operations") = "SAFlEntDef" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(1).Checked = True
            End If

            ' Worked path for SAFlEntDefENQ: Nodes(0) is administration, its Nodes(0) is SAFl,
            ' that node's Nodes(1) is EntDef, and EntDef's Nodes(0) is ENQ.
            If m_dtrow("Operations") = "SAFlEntDefENQ" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(0).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlEntDefDAT" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(1).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlEntDefMOD" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(2).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlEntDefList" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(1).Nodes(3).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlBaseCur" Then
                ' The SAFl group has eight children in this order: Users 0, EntDef 1, BaseCur 2,
                ' Auditing 3, Authorisation 4, BackupRestore 5, CoyDetails 6 and Ut 7.
                TreeView1.Nodes(0).Nodes(0).Nodes(2).Checked = True
            End If

            ' SAFlAuditing and SAFlBaseCur are leaves as far as this routine goes. No code reaches
            ' below Nodes(0).Nodes(0).Nodes(2) or Nodes(3), so any children the tree gives them
            ' are never ticked from the table.
            If m_dtrow("Operations") = "SAFlAuditing" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(3).Checked = True
            End If

            ' SAFlAuthorisation ticks only the entry under administration at 0, 0, 4. The separate
            ' authorisation root in the AuthIndex block further down uses different codes, so this
            ' row never reaches that root.
            If m_dtrow("Operations") = "SAFlAuthorisation" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(4).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlAuthorisationSetup" Then
                ' Authorisation has two children, Setup at 0 and Trans at 1, with no ENQ, DAT or
                ' MOD level below them.
                TreeView1.Nodes(0).Nodes(0).Nodes(4).Nodes(0).Checked = True
            End If

            ' SAFlAuthorisationTrans resolves to 0, 0, 4, 1. It starts with the SAFlAuthorisation
            ' code, but because the whole string is compared, the Authorisation box itself is left
            ' unchanged.
            If m_dtrow("Operations") = "SAFlAuthorisationTrans" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(4).Nodes(1).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlBackupRestore" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(5).Checked = True
            End If

            If m_dtrow("Operations") = "SAFlBackupRestoreBackup" Then
                ' BackupRestore has Backup at 0 and Restore at 1.
                TreeView1.Nodes(0).Nodes(0).Nodes(5).Nodes(0).Checked = True
            End If

            ' The word Restore appears twice. BackupRestore is the parent segment and Restore is
            ' the child, which gives the path 0, 0, 5, 1.
            If m_dtrow("Operations") = "SAFlBackupRestoreRestore" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(5).Nodes(1).Checked = True
            End If

            ' SAFlCoyDetails at 0, 0, 6 has no child codes in this routine, so only its own row
            ' can tick it.
            If m_dtrow("Operations") = "SAFlCoyDetails" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(6).Checked = True
            End If

            ' SAFlUt is the last SAFl child, at index 7. The SAFl node therefore needs eight
            ' children for every administration code here to resolve.
            If m_dtrow("Operations") = "SAFlUt" Then
                TreeView1.Nodes(0).Nodes(0).Nodes(7).Checked = True
            End If

            'GENERAL LEDGER
            If GLIndex > 0 Then

                If m_dtrow("Operations") = "GL" Then
                    ' Each module block runs only when its root index is above 0. When the index
                    ' is 0, the whole block is skipped and that module's codes tick nothing. This
                    ' also stops them from landing on the administration node, which always holds
                    ' position 0. Under the GL root the children are St 0, Tr 1, Bn 2, Proc 3 and
                    ' Rpt 4.
                    TreeView1.Nodes(GLIndex).Checked = True
                End If

                ' Every row passes through the administration tests before it reaches this block.
                ' A GL code equals none of the SA strings, so it goes through them without ticking
                ' anything. GLSt is the setup group at GLIndex, 0.
                If m_dtrow("Operations") = "GLSt" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLStEntDef" Then
                    ' In the GL setup branch, EntDef has ENQ, DAT and MOD at 0 to 2. GLParam,
                    ' PrdDef and ConfFinState follow at 1, 2 and 3 with no children.
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' GLStEntDefENQ resolves to GLIndex, 0, 0, 0. For example, with GLIndex at 1 this
                ' ticks Nodes(1).Nodes(0).Nodes(0).Nodes(0).
                If m_dtrow("Operations") = "GLStEntDefENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLStEntDefDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLStEntDefMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' GL appears a second time inside this code, yet the path is just GLIndex, 0, 1: a
                ' leaf beside EntDef.
                If m_dtrow("Operations") = "GLStGLParam" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLStPrdDef" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(2).Checked = True
                End If

                ' GLStConfFinState at index 3 is the last setup child, so the setup group needs
                ' four children for every GL setup code to resolve.
                If m_dtrow("Operations") = "GLStConfFinState" Then
                    TreeView1.Nodes(GLIndex).Nodes(0).Nodes(3).Checked = True
                End If

                ' GLTr is the transaction group at index 1. A Tr segment also appears in ARPRecTr,
                ' ARPPayTr, INVTr, POSTr and WeightBridgeTr, but those are different full strings
                ' tested under other roots, so only this test matches GLTr.
                If m_dtrow("Operations") = "GLTr" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrAcctMgt" Then
                    ' AcctMgt is one level deeper than the other GL transaction screens.
                    ' ManGlAccts at 0 carries ENQ, DAT and MOD. EntOpenBal at 1 has no children.
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Checked = True
                End If

                ' GLTrAcctMgtManGlAccts is a parent node at GLIndex, 1, 0, 0. Its ENQ, DAT and MOD
                ' codes need five indexes, the longest paths in the GL block.
                If m_dtrow("Operations") = "GLTrAcctMgtManGlAccts" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If

                ' Five indexes: GLIndex, then Tr 1, AcctMgt 0, ManGlAccts 0 and ENQ 0. With
                ' GLIndex at 2, the box ticked is Nodes(2).Nodes(1).Nodes(0).Nodes(0).Nodes(0).
                If m_dtrow("Operations") = "GLTrAcctMgtManGlAcctsENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrAcctMgtManGlAcctsDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrAcctMgtManGlAcctsMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' GLTrAcctMgtEntOpenBal is a leaf at GLIndex, 1, 0, 1, the sibling of ManGlAccts
                ' inside AcctMgt.
                If m_dtrow("Operations") = "GLTrAcctMgtEntOpenBal" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrPv" Then
                    ' The GL transaction screens after AcctMgt are Pv 1, Rec 2, Jv 3, Cl 4, Ren 5
                    ' and COST 6. Each has ENQ, DAT and MOD at 0, 1 and 2.
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Checked = True
                End If

                ' With Pv at 1, GLTrPvENQ resolves to GLIndex, 1, 1, 0. AcctMgt takes index 0, so
                ' each later transaction screen sits one place higher than its position in the
                ' list that starts at Pv, counted from 0.
                If m_dtrow("Operations") = "GLTrPvENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrPvDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrPvMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(1).Nodes(2).Checked = True
                End If

                ' GLTrRec ticks the Rec screen at GLIndex, 1, 2. It has nothing to do with the
                ' ARPRec codes, which are matched only inside the ARPIndex block.
                If m_dtrow("Operations") = "GLTrRec" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRecENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRecDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRecMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If

                ' GLTrJv is transaction child 3. The AuthJV code in the authorisation block is
                ' written with a capital V and points at another root.
                If m_dtrow("Operations") = "GLTrJv" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrJvENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrJvDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrJvMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(3).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrCl" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrClENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrClDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrClMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(4).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRen" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRenENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRenDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrRenMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(5).Nodes(2).Checked = True
                End If

                ' The screen segment COST is in upper case. Unless Option Compare Text is in
                ' force, a row stored as GLTrCost would not match this test.
                If m_dtrow("Operations") = "GLTrCOST" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrCOSTENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLTrCOSTDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(1).Checked = True
                End If

                ' GLTrCOSTMOD at GLIndex, 1, 6, 2 is the last transaction code, so Tr needs seven
                ' children for all of these codes to resolve.
                If m_dtrow("Operations") = "GLTrCOSTMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(1).Nodes(6).Nodes(2).Checked = True
                End If

                ' GLBn is the bank group at index 2. GLRptBn, further down, sits under Rpt at 4,
                ' 2. The two share the final index 2 but tick different boxes.
                If m_dtrow("Operations") = "GLBn" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnBanlMgt" Then
                    ' Under Bn, BanlMgt at 0 and CashMgt at 1 carry ENQ, DAT and MOD. Ovd 2,
                    ' CotVatInt 3 and BankRec 4 have no children.
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Checked = True
                End If

                ' The bank segment is spelled BanlMgt, while the cash screen is CashMgt. A stored
                ' row must carry this exact spelling, or nothing is ticked.
                If m_dtrow("Operations") = "GLBnBanlMgtENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnBanlMgtDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnBanlMgtMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' GLBnCashMgt at GLIndex, 2, 1 carries ENQ, DAT and MOD at 0 to 2, the same shape
                ' as BanlMgt one index to its left.
                If m_dtrow("Operations") = "GLBnCashMgt" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnCashMgtENQ" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnCashMgtDAT" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnCashMgtMOD" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' GLBnOvd, GLBnCotVatInt and GLBnBankRec are leaves at 2, 3 and 4, so the bank
                ' group needs five children.
                If m_dtrow("Operations") = "GLBnOvd" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnCotVatInt" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "GLBnBankRec" Then
                    TreeView1.Nodes(GLIndex).Nodes(2).Nodes(4).Checked = True
                End If

                ' GLProc at index 3 holds two leaves. No GL processing code goes deeper than
                ' GLIndex, 3, 1.
                If m_dtrow("Operations") = "GLProc" Then
                    TreeView1.Nodes(GLIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "GLProcGenAccts" Then
                    ' Proc holds GenAccts at 0 and EndOfYearWizard at 1.
                    TreeView1.Nodes(GLIndex).Nodes(3).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLProcEndOfYearWizard" Then
                    TreeView1.Nodes(GLIndex).Nodes(3).Nodes(1).Checked = True
                End If

                ' GLRpt at index 4 is the last GL child. Each of its three groups is ticked only
                ' by its own full code and never by a report leaf below it.
                If m_dtrow("Operations") = "GLRpt" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptAccts" Then
                    ' Rpt is split into Accts 0, FinSt 1 and Bn 2. Accts holds Chart, ListAcctBal,
                    ' ListOpenBal, GLReports and JournalEnt at 0 to 4.
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Checked = True
                End If

                ' GLRptAcctsChart resolves to GLIndex, 4, 0, 0, the first leaf under the account
                ' reports group.
                If m_dtrow("Operations") = "GLRptAcctsChart" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptAcctsListAcctBal" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptAcctsListOpenBal" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(2).Checked = True
                End If
                ' GL appears a second time inside this code. It is matched as a whole like the
                ' rest and lands at GLIndex, 4, 0, 3.
                If m_dtrow("Operations") = "GLRptAcctsGLReports" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(3).Checked = True
                End If
                ' GLRptAcctsJournalEnt at index 4 is the last Accts child, so Accts needs five
                ' children.
                If m_dtrow("Operations") = "GLRptAcctsJournalEnt" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(0).Nodes(4).Checked = True
                End If

                ' GLRptFinSt at GLIndex, 4, 1 is the financial statements group. Its own row ticks
                ' only this group box.
                If m_dtrow("Operations") = "GLRptFinSt" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptFinStTB" Then
                    ' FinSt holds TB, PL, BS, CashFlow, FiveYr and ValAdded at 0 to 5.
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptFinStPL" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptFinStBS" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(2).Checked = True
                End If

                ' GLRptFinStCashFlow at index 3 shares the word Cash with GLBnCashMgt but lives in
                ' another branch. Only the full string decides which box is ticked.
                If m_dtrow("Operations") = "GLRptFinStCashFlow" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptFinStFiveYr" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(4).Checked = True
                End If

                ' GLRptFinStValAdded at index 5 is the last statement, so FinSt needs six
                ' children.
                If m_dtrow("Operations") = "GLRptFinStValAdded" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(1).Nodes(5).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptBn" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "GLRptBnListBnTrans" Then
                    ' Bn reports hold ListBnTrans at 0 and ListBnBal at 1.
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Nodes(0).Checked = True
                End If

                ' GLRptBnListBnBal, at GLIndex, 4, 2, 1, is the last code tested in the GL block.
                If m_dtrow("Operations") = "GLRptBnListBnBal" Then
                    TreeView1.Nodes(GLIndex).Nodes(4).Nodes(2).Nodes(1).Checked = True
                End If
            End If

            ' Account Receivables Payable
            If ARPIndex > 0 Then

                If m_dtrow("Operations") = "ARP" Then
                    ' Under the ARP root the children are St 0, Rec 1 and Pay 2. Receivables and
                    ' payables share one root node, so they are ticked only when ARPIndex is above
                    ' 0.
                    TreeView1.Nodes(ARPIndex).Checked = True
                End If

                ' ARPSt matches only the setup group at ARPIndex, 0. ARPStEntDef and ARPStParam
                ' rows fail this test and tick their own boxes instead.
                If m_dtrow("Operations") = "ARPSt" Then
                    TreeView1.Nodes(ARPIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPStEntDef" Then
                    ' St holds EntDef at 0, with ENQ, DAT and MOD below it, and Param at 1.
                    TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' ARPStEntDefENQ resolves to ARPIndex, 0, 0, 0. It has the same shape as
                ' GLStEntDefENQ, but under a different root.
                If m_dtrow("Operations") = "ARPStEntDefENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPStEntDefDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPStEntDefMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' ARPStParam is a leaf at ARPIndex, 0, 1, so the setup group needs two children.
                If m_dtrow("Operations") = "ARPStParam" Then
                    TreeView1.Nodes(ARPIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' ARPRec is the receivables branch at ARPIndex, 1. Each receivables code in this
                ' block begins with ARPRec, but only the exact string ARPRec ticks this box.
                If m_dtrow("Operations") = "ARPRec" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecCustMgt" Then
                    ' Rec holds CustMgt 0, CustOpBal 1, Tr 2, ManPriceList 3, Rpt 4 and
                    ' RepostCustTrans 5.
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecCustMgtENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecCustMgtDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecCustMgtMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                ' ARPRecCustOpBal at 1, 1 is a leaf. It starts with ARPRecCust, like
                ' ARPRecCustMgt, but the two strings differ and tick sibling boxes.
                If m_dtrow("Operations") = "ARPRecCustOpBal" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(1).Checked = True
                End If

                ' ARPRecTr at 1, 2 is the receivables transaction group. Its eight screens below
                ' form the longest run of same-shaped tests in this module.
                If m_dtrow("Operations") = "ARPRecTr" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrInvoices" Then
                    ' The Rec Tr screens are Invoices 0, Receipts 1, Sales 2, DebNote 3, CrNote 4,
                    ' ProfInv 5, MobMoney 6 and DirCustDep 7. Each has ENQ, DAT and MOD at 0 to 2.
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If

                ' Worked path for ARPRecTrInvoicesENQ: ARPIndex, then Rec 1, Tr 2, Invoices 0 and
                ' ENQ 0.
                If m_dtrow("Operations") = "ARPRecTrInvoicesENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrInvoicesDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrInvoicesMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' ARPRecTrReceipts is Tr child 1. GLTrRec and POSTrReceipt are different full
                ' strings tested under other roots.
                If m_dtrow("Operations") = "ARPRecTrReceipts" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrReceiptsENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrReceiptsDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrReceiptsMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' ARPRecTrSales resolves to ARPIndex, 1, 2, 2. POSTrSales belongs to the POS block
                ' and never matches here.
                If m_dtrow("Operations") = "ARPRecTrSales" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrSalesENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrSalesDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrSalesMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDebNote" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDebNoteENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDebNoteDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDebNoteMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(3).Nodes(2).Checked = True
                End If

                ' ARPRecTrCrNote is Tr child 4. POSTrCustCreditNote is a separate code for a box
                ' under the POS root.
                If m_dtrow("Operations") = "ARPRecTrCrNote" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrCrNoteENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrCrNoteDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrCrNoteMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(4).Nodes(2).Checked = True
                End If

                ' ProfInv is Tr child 5. The POS block uses the spelling ProformaInvoice for its
                ' own box.
                If m_dtrow("Operations") = "ARPRecTrProfInv" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrProfInvENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrProfInvDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrProfInvMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(5).Nodes(2).Checked = True
                End If


                ' ARPRecTrMobMoney is Tr child 6. It holds four children, one more than its
                ' siblings, as described below.
                If m_dtrow("Operations") = "ARPRecTrMobMoney" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrMobMoneyENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrMobMoneyDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrMobMoneyMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrMobMoneySetCharges" Then
                    ' MobMoney is the only Rec Tr screen with a fourth child, SetCharges at 3.
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(6).Nodes(3).Checked = True
                End If

                ' ARPRecTrDirCustDep is the last receivables transaction screen, at Tr child 7, so
                ' Tr needs eight children. WeightBridgeTrCustDirCustDep is a different code under
                ' the weighbridge root.
                If m_dtrow("Operations") = "ARPRecTrDirCustDep" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDirCustDepENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDirCustDepDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecTrDirCustDepMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(2).Nodes(7).Nodes(2).Checked = True
                End If


                ' ARPRecManPriceList sits at Rec child 3, not under Tr. The code has no Tr
                ' segment, and its path ARPIndex, 1, 3 matches that.
                If m_dtrow("Operations") = "ARPRecManPriceList" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(3).Checked = True
                End If

                ' ARPRecRpt is the receivables report group at ARPIndex, 1, 4. Its own row ticks
                ' only the group box.
                If m_dtrow("Operations") = "ARPRecRpt" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecRptSalesRpt" Then
                    ' Rec Rpt holds SalesRpt 0, MobMoneyRpt 1 and CustTrans 2. RepostCustTrans is
                    ' a sibling of Rpt, not a child of it.
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(0).Checked = True
                End If

                ' ARPRecRptMobMoneyRpt is a report leaf at 1, 4, 1. It is a separate box from the
                ' MobMoney transaction screen at 1, 2, 6.
                If m_dtrow("Operations") = "ARPRecRptMobMoneyRpt" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPRecRptCustTrans" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(4).Nodes(2).Checked = True
                End If

                ' ARPRecRepostCustTrans at Rec child 5 is the last receivables code, so Rec needs
                ' six children.
                If m_dtrow("Operations") = "ARPRecRepostCustTrans" Then
                    TreeView1.Nodes(ARPIndex).Nodes(1).Nodes(5).Checked = True
                End If

                ' ARPPay is the payables branch at ARPIndex, 2. It shares the ARP root with
                ' receivables.
                If m_dtrow("Operations") = "ARPPay" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayVendorsMgt" Then
                    ' Pay holds VendorsMgt 0, VendorsOpBal 1, Tr 2 and Rpt 3. VendorsMgt carries
                    ' ENQ, DAT and MOD.
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayVendorsMgtENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayVendorsMgtDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayVendorsMgtMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' ARPPayVendorsOpBal is a leaf at ARPIndex, 2, 1, beside VendorsMgt.
                If m_dtrow("Operations") = "ARPPayVendorsOpBal" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(1).Checked = True
                End If

                ' ARPPayTr is the payables transaction group at ARPIndex, 2, 2.
                If m_dtrow("Operations") = "ARPPayTr" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPayments" Then
                    ' The Pay Tr screens are Payments 0, SuppInvoices 1 and PurchOrder 2, each
                    ' with ENQ, DAT and MOD.
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Checked = True
                End If

                ' ARPPayTrPaymentsENQ resolves to ARPIndex, 2, 2, 0, 0. AuthPayments in the
                ' authorisation block is a different code for a different root.
                If m_dtrow("Operations") = "ARPPayTrPaymentsENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPaymentsDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPaymentsMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrSuppInvoices" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrSuppInvoicesENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrSuppInvoicesDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrSuppInvoicesMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' ARPPayTrPurchOrder is the last payables transaction screen, at Pay Tr child 2.
                If m_dtrow("Operations") = "ARPPayTrPurchOrder" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPurchOrderENQ" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPurchOrderDAT" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayTrPurchOrderMOD" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(2).Nodes(2).Nodes(2).Checked = True
                End If

                ' ARPPayRpt is the last Pay child, at ARPIndex, 2, 3, so Pay needs four children.
                If m_dtrow("Operations") = "ARPPayRpt" Then
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "ARPPayRptVendorsTrans" Then
                    ' Pay Rpt has a single child, VendorsTrans at 0.
                    TreeView1.Nodes(ARPIndex).Nodes(2).Nodes(3).Nodes(0).Checked = True
                End If
            End If

            '   INVENTORY

            If InventoryIndex > 0 Then

                If m_dtrow("Operations") = "INV" Then
                    ' Under the INV root the children are St 0, Stocks 1, Tr 2, Proc 3 and Rpt 4.
                    TreeView1.Nodes(InventoryIndex).Checked = True
                End If

                ' INVSt ticks only the setup group at InventoryIndex, 0. INVStocks and
                ' INVStockTake begin with the same letters but are longer strings, so this test
                ' never matches them.
                If m_dtrow("Operations") = "INVSt" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVStEntDef" Then
                    ' St holds EntDef 0, with ENQ, DAT and MOD below it, Param 1 and EnableBrand
                    ' 2.
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' INVStEntDefENQ resolves to InventoryIndex, 0, 0, 0.
                If m_dtrow("Operations") = "INVStEntDefENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVStEntDefDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVStEntDefMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVStParam" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' INVStEnableBrand at setup child 2 is a leaf, so the setup group needs three
                ' children.
                If m_dtrow("Operations") = "INVStEnableBrand" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(0).Nodes(2).Checked = True
                End If

                ' INVStocks is the stock group at InventoryIndex, 1, next to the setup group at 0
                ' even though its code also starts with INVSt.
                If m_dtrow("Operations") = "INVStocks" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVStocksItMgt" Then
                    ' Stocks holds ItMgt 0, PrintBarcodeTags 1, StockTake 2 and StockOpBal 3. The
                    ' INVPrintBarcodeTags and INVStockTake codes omit the Stocks segment, yet they
                    ' still sit under Stocks, so the index path alone sets the box.
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Checked = True
                End If

                ' INVStocksItMgtENQ resolves to InventoryIndex, 1, 0, 0.
                If m_dtrow("Operations") = "INVStocksItMgtENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVStocksItMgtDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVStocksItMgtMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVPrintBarcodeTags" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(1).Checked = True
                End If

                ' INVStockTake is Stocks child 2. Its ENQ, DAT and MOD sit below it at 0 to 2,
                ' reached as InventoryIndex, 1, 2 and then the last index.
                If m_dtrow("Operations") = "INVStockTake" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVStockTakeENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVStockTakeDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVStockTakeMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If

                ' INVStockOpBal is a leaf at InventoryIndex, 1, 3, so Stocks needs four children.
                If m_dtrow("Operations") = "INVStockOpBal" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(1).Nodes(3).Checked = True
                End If

                ' INVTr is the inventory transaction group at InventoryIndex, 2.
                If m_dtrow("Operations") = "INVTr" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrGRN" Then
                    ' The INV Tr screens are GRN 0, SkIssues 1, StkTrf 2 and DelNote 3, each with
                    ' ENQ, DAT and MOD.
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Checked = True
                End If

                ' INVTrGRNENQ resolves to InventoryIndex, 2, 0, 0. AuthGRN in the authorisation
                ' block is a different string for a different root.
                If m_dtrow("Operations") = "INVTrGRNENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrGRNDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrGRNMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' INVTrSkIssues is transaction child 1, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "INVTrSkIssues" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrSkIssuesENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrSkIssuesDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrSkIssuesMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' INVTrStkTrf is transaction child 2, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "INVTrStkTrf" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrStkTrfENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrStkTrfDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrStkTrfMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(2).Nodes(2).Checked = True
                End If

                ' INVTrDelNote at Tr child 3 is the last inventory transaction screen, so Tr needs
                ' four children.
                If m_dtrow("Operations") = "INVTrDelNote" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrDelNoteENQ" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrDelNoteDAT" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVTrDelNoteMOD" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(2).Nodes(3).Nodes(2).Checked = True
                End If

                ' INVProc is the processing group at InventoryIndex, 3.
                If m_dtrow("Operations") = "INVProc" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "INVProcEndYr" Then
                    ' Proc has one child, EndYr at 0.
                    TreeView1.Nodes(InventoryIndex).Nodes(3).Nodes(0).Checked = True
                End If

                ' INVRpt is the report group at InventoryIndex, 4. Its own row ticks only the
                ' group box.
                If m_dtrow("Operations") = "INVRpt" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "INVRptAboveMax" Then
                    ' The INV Rpt children run AboveMax, BelowReord, BelowReserv, AboveDanger,
                    ' StkVal, StkBalances and StkStatement at 0 to 6.
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(0).Checked = True
                End If

                ' INVRptBelowReord resolves to InventoryIndex, 4, 1, next to BelowReserv at 2. The
                ' two codes share the opening INVRptBelow but are matched as whole strings.
                If m_dtrow("Operations") = "INVRptBelowReord" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "INVRptBelowReserv" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "INVRptAboveDanger" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(3).Checked = True
                End If

                ' INVRptStkVal is report child 4. INVRptStkBalances and INVRptStkStatement share
                ' the INVRptStk opening but sit at 5 and 6.
                If m_dtrow("Operations") = "INVRptStkVal" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "INVRptStkBalances" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(5).Checked = True
                End If

                ' INVRptStkStatement at report child 6 is the last inventory code, so Rpt needs
                ' seven children.
                If m_dtrow("Operations") = "INVRptStkStatement" Then
                    TreeView1.Nodes(InventoryIndex).Nodes(4).Nodes(6).Checked = True
                End If

            End If

            '  PAYROLL

            If PayrollIndex > 0 Then

                If m_dtrow("Operations") = "PAY" Then
                    ' Under the PAY root the children are St 0, Payroll 1, Proc 2, HR 3 and Rpt 4.
                    ' HR has no children.
                    TreeView1.Nodes(PayrollIndex).Checked = True
                End If

                ' PAYSt is the payroll setup group at PayrollIndex, 0.
                If m_dtrow("Operations") = "PAYSt" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "PAYStEntDef" Then
                    ' St holds EntDef 0, with ENQ, DAT and MOD below it, and Param 1.
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' PAYStEntDefENQ resolves to PayrollIndex, 0, 0, 0.
                If m_dtrow("Operations") = "PAYStEntDefENQ" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "PAYStEntDefDAT" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "PAYStEntDefMOD" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "PAYStParam" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' The module word appears twice. PAY is the root code, and Payroll is the group at
                ' PayrollIndex, 1, so PAYPayroll and PAY tick different boxes.
                If m_dtrow("Operations") = "PAYPayroll" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollPayItem" Then
                    ' Payroll holds PayItem 0, SpriviRix 1, StaffMgt 2 and MonthPayDeduct 3. Only
                    ' PayItem and StaffMgt carry ENQ, DAT and MOD.
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Checked = True
                End If

                ' PAYPayrollPayItemENQ resolves to PayrollIndex, 1, 0, 0.
                If m_dtrow("Operations") = "PAYPayrollPayItemENQ" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollPayItemDAT" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollPayItemMOD" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                ' PAYPayrollSpriviRix at Payroll child 1 is a leaf. No code here reaches below it.
                If m_dtrow("Operations") = "PAYPayrollSpriviRix" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(1).Checked = True
                End If

                ' PAYPayrollStaffMgt is Payroll child 2. Its ENQ, DAT and MOD follow at 0 to 2.
                If m_dtrow("Operations") = "PAYPayrollStaffMgt" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollStaffMgtENQ" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollStaffMgtDAT" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "PAYPayrollStaffMgtMOD" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If

                ' PAYPayrollMonthPayDeduct is a leaf at PayrollIndex, 1, 3, so Payroll needs four
                ' children.
                If m_dtrow("Operations") = "PAYPayrollMonthPayDeduct" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(1).Nodes(3).Checked = True
                End If
                ' PAYProc is the payroll processing group at PayrollIndex, 2.
                If m_dtrow("Operations") = "PAYProc" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "PAYProcProcessMonthSal" Then
                    ' Proc holds ProcessMonthSal 0, RepostGL 1 and EndOfYear 2.
                    TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(0).Checked = True
                End If
                ' PAYProcRepostGL ticks a box under the payroll root only. It depends on
                ' PayrollIndex alone, so it is matched even when GLIndex is 0.
                If m_dtrow("Operations") = "PAYProcRepostGL" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(1).Checked = True
                End If
                ' PAYProcEndOfYear resolves to PayrollIndex, 2, 2. GLProcEndOfYearWizard and
                ' INVProcEndYr are different strings in their own blocks.
                If m_dtrow("Operations") = "PAYProcEndOfYear" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(2).Nodes(2).Checked = True
                End If

                ' PAYHR is a leaf at PayrollIndex, 3.
                If m_dtrow("Operations") = "PAYHR" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(3).Checked = True
                End If

                ' PAYRpt is the payroll report group at PayrollIndex, 4.
                If m_dtrow("Operations") = "PAYRpt" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "PAYRptPaySheet" Then
                    ' Rpt holds PaySheet 0 and PaySlip 1.
                    TreeView1.Nodes(PayrollIndex).Nodes(4).Nodes(0).Checked = True
                End If
                ' PAYRptPaySlip at PayrollIndex, 4, 1 is the last payroll code.
                If m_dtrow("Operations") = "PAYRptPaySlip" Then
                    TreeView1.Nodes(PayrollIndex).Nodes(4).Nodes(1).Checked = True
                End If
            End If


            '  AUTHORISATION
            If AuthIndex > 0 Then
                If m_dtrow("Operations") = "AuthAuthorisation" Then
                    ' The authorisation root uses AuthAuthorisation as its code. Its three
                    ' children, Payments, JV and GRN at 0 to 2, are leaves.
                    TreeView1.Nodes(AuthIndex).Checked = True
                End If

                ' AuthPayments is a leaf at AuthIndex, 0.
                If m_dtrow("Operations") = "AuthPayments" Then
                    TreeView1.Nodes(AuthIndex).Nodes(0).Checked = True
                End If

                ' The JV segment is in upper case here, unlike GLTrJv. Each string matches only
                ' rows stored with that exact form.
                If m_dtrow("Operations") = "AuthJV" Then
                    TreeView1.Nodes(AuthIndex).Nodes(1).Checked = True
                End If

                ' AuthGRN at AuthIndex, 2 is the last authorisation code, so this root needs three
                ' children.
                If m_dtrow("Operations") = "AuthGRN" Then
                    TreeView1.Nodes(AuthIndex).Nodes(2).Checked = True
                End If
            End If
            '  CHURCH
            If ChurchIndex > 0 Then
                If m_dtrow("Operations") = "Church" Then
                    ' Under the Church root the children are Settings 0, Records 1, Income 2 and
                    ' Utility 3. The code strings here spell out whole words rather than short
                    ' segments, but the index path still decides which box is ticked.
                    TreeView1.Nodes(ChurchIndex).Checked = True
                End If

                ' ChurchSettings is the setup group at ChurchIndex, 0.
                If m_dtrow("Operations") = "ChurchSettings" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchSettingsEntDef" Then
                    ' Settings holds EntDef 0, with ENQ, DAT and MOD below it, Parameters 1 and
                    ' RemittanceSetup 2.
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' ChurchSettingsEntDefENQ resolves to ChurchIndex, 0, 0, 0.
                If m_dtrow("Operations") = "ChurchSettingsEntDefENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchSettingsEntDefDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchSettingsEntDefMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' ChurchSettingsParameters is a leaf at ChurchIndex, 0, 1.
                ' SchoolSettingsParameters and WeightBridgeSettingsParameters are separate codes
                ' under other roots.
                If m_dtrow("Operations") = "ChurchSettingsParameters" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' ChurchSettingsRemittanceSetup at setup child 2 is a leaf. The Remittance screen
                ' with its ENQ, SAV and DEL children sits under Income, not here.
                If m_dtrow("Operations") = "ChurchSettingsRemittanceSetup" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(0).Nodes(2).Checked = True
                End If

                'Church Records

                If m_dtrow("Operations") = "ChurchRecords" Then
                    ' ChurchRecords ticks the records group at ChurchIndex, 1.
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsMembMgt" Then
                    ' Records holds MembMgt 0, Attend 1 and Prog 2, each with ENQ, DAT and MOD,
                    ' plus WeekAct 3, which has no children.
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Checked = True
                End If

                ' ChurchRecordsMembMgtENQ resolves to ChurchIndex, 1, 0, 0.
                If m_dtrow("Operations") = "ChurchRecordsMembMgtENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsMembMgtDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsMembMgtMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                ' ChurchRecordsAttend is at ChurchIndex, 1, 1. SchoolSchoolAttend is a separate
                ' leaf under the school root.
                If m_dtrow("Operations") = "ChurchRecordsAttend" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsAttendENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsAttendDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsAttendMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(1).Nodes(2).Checked = True
                End If

                ' ChurchRecordsProg is records child 2, with ENQ, DAT and MOD at 0 to 2.
                If m_dtrow("Operations") = "ChurchRecordsProg" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsProgENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsProgDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchRecordsProgMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If

                ' ChurchRecordsWeekAct is a leaf at index 3, so Records needs four children.
                If m_dtrow("Operations") = "ChurchRecordsWeekAct" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(1).Nodes(3).Checked = True
                End If

                'Church Income
                If m_dtrow("Operations") = "ChurchIncome" Then
                    ' ChurchIncome is the income group at ChurchIndex, 2.
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "ChurchIncomeOffering" Then
                    ' Income holds Offering 0, Tithe 1, Vows 2, Donations 3 and Remittance 4.
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Checked = True
                End If

                ' ChurchIncomeOfferingENQ resolves to ChurchIndex, 2, 0, 0.
                If m_dtrow("Operations") = "ChurchIncomeOfferingENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeOfferingDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeOfferingMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' ChurchIncomeTithe is income child 1, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "ChurchIncomeTithe" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeTitheENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeTitheDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeTitheMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' ChurchIncomeVows at ChurchIndex, 2, 2 is a group, so its own row ticks only the
                ' group box.
                If m_dtrow("Operations") = "ChurchIncomeVows" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsMakeVow" Then
                    ' Vows is one level deeper than the other income screens. MakeVow at 0 and
                    ' FufilVow at 1 each carry ENQ, DAT and MOD. The codes must keep the spelling
                    ' FufilVow to match the stored rows.
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Checked = True
                End If

                ' Five indexes: ChurchIndex, then Income 2, Vows 2, MakeVow 0 and ENQ 0.
                If m_dtrow("Operations") = "ChurchIncomeVowsMakeVowENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsMakeVowDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsMakeVowMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(0).Nodes(2).Checked = True
                End If

                ' ChurchIncomeVowsFufilVow is the second Vows child, at ChurchIndex, 2, 2, 1.
                If m_dtrow("Operations") = "ChurchIncomeVowsFufilVow" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsFufilVowENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsFufilVowDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeVowsFufilVowMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(2).Nodes(1).Nodes(2).Checked = True
                End If

                ' ChurchIncomeDonations is income child 3, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "ChurchIncomeDonations" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeDonationsENQ" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeDonationsDAT" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeDonationsMOD" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(3).Nodes(2).Checked = True
                End If

                ' ChurchIncomeRemittance at income child 4 is the last income screen, so Income
                ' needs five children.
                If m_dtrow("Operations") = "ChurchIncomeRemittance" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchIncomeRemittanceENQ" Then
                    ' Remittance children are ENQ, SAV and DEL at 0 to 2, not the ENQ, DAT and MOD
                    ' set used elsewhere. A stored code ending in DAT or MOD for this screen ticks
                    ' nothing.
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(0).Checked = True
                End If

                ' ChurchIncomeRemittanceSAV resolves to ChurchIndex, 2, 4, 1.
                If m_dtrow("Operations") = "ChurchIncomeRemittanceSAV" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(1).Checked = True
                End If

                ' ChurchIncomeRemittanceDEL at index 2 is the last Remittance child.
                If m_dtrow("Operations") = "ChurchIncomeRemittanceDEL" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(2).Nodes(4).Nodes(2).Checked = True
                End If

                'ChurchUtility
                If m_dtrow("Operations") = "ChurchUtility" Then
                    ' ChurchUtility is the utility group at ChurchIndex, 3.
                    TreeView1.Nodes(ChurchIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "ChurchUtilityMed" Then
                    ' Utility holds Med 0, SMS 1 and Calc 2.
                    TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(0).Checked = True
                End If

                ' ChurchUtilitySMS is a leaf at ChurchIndex, 3, 1. POSStSMSSettings and
                ' POSTrSendSMS belong to the POS block.
                If m_dtrow("Operations") = "ChurchUtilitySMS" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(1).Checked = True
                End If

                ' ChurchUtilityCalc at ChurchIndex, 3, 2 is the last church code.
                If m_dtrow("Operations") = "ChurchUtilityCalc" Then
                    TreeView1.Nodes(ChurchIndex).Nodes(3).Nodes(2).Checked = True
                End If
            End If

            'Point of Sale

            If POSIndex > 0 Then

                If m_dtrow("Operations") = "POS" Then
                    ' Under the POS root the children are St 0, Tr 1, Proc 2 and Rpt 3.
                    TreeView1.Nodes(POSIndex).Checked = True
                End If

                ' POSSt is the POS setup group at POSIndex, 0.
                If m_dtrow("Operations") = "POSSt" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "POSStEntDef" Then
                    ' St holds EntDef 0, with ENQ, DAT and MOD below it, then Param 1,
                    ' PrinterReceiptSet 2, DefaultPOS 3, DisplayPoleSet 4 and SMSSettings 5.
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' POSStEntDefENQ resolves to POSIndex, 0, 0, 0.
                If m_dtrow("Operations") = "POSStEntDefENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "POSStEntDefDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "POSStEntDefMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' POSStParam is a leaf at POSIndex, 0, 1.
                If m_dtrow("Operations") = "POSStParam" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "POSStPrinterReceiptSet" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(2).Checked = True
                End If
                ' POS appears a second time inside this code, which lands at POSIndex, 0, 3.
                If m_dtrow("Operations") = "POSStDefaultPOS" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(3).Checked = True
                End If

                'Display Pole
                If m_dtrow("Operations") = "POSStDisplayPoleSet" Then
                    ' POSStDisplayPoleSet is a leaf at setup child 4.
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(4).Checked = True
                End If

                ' POSStSMSSettings at setup child 5 is the last of six setup children.
                If m_dtrow("Operations") = "POSStSMSSettings" Then
                    TreeView1.Nodes(POSIndex).Nodes(0).Nodes(5).Checked = True
                End If

                ' POSTr is the POS transaction group at POSIndex, 1. It has the most children of
                ' any group in this routine.
                If m_dtrow("Operations") = "POSTr" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustMgt" Then
                    ' Tr holds CustMgt 0, with ENQ, DAT and MOD below it. The children then run
                    ' through SendSMS at 13.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Checked = True
                End If
                ' POSTrCustMgtENQ resolves to POSIndex, 1, 0, 0.
                If m_dtrow("Operations") = "POSTrCustMgtENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustMgtDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustMgtMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "POSTrCustDebitNote" Then
                    ' In the tree (POSNode) Debit Note sits at 1 and Credit Note at 2, as in
                    ' AdminGlPermission. The index, not the order of these tests, decides
                    ' which box is ticked.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Checked = True
                End If
                ' POSTrCustDebitNoteENQ resolves to POSIndex, 1, 1, 0. The Cust segment in the
                ' code doesn't put this screen under CustMgt: it is a sibling at Tr child 1.
                If m_dtrow("Operations") = "POSTrCustDebitNoteENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustDebitNoteDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustDebitNoteMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(1).Nodes(2).Checked = True
                End If
                ' POSTrCustCreditNote is Tr child 2, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "POSTrCustCreditNote" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustCreditNoteENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustCreditNoteDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustCreditNoteMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(2).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSales" Then
                    ' After the two note screens, Tr continues with Sales 3, Invoice 4, Receipt 5,
                    ' SalesReturns 6, ProformaInvoice 7 and SalesOrder 8. Each has ENQ, DAT and
                    ' MOD at 0 to 2.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Checked = True
                End If
                ' POSTrSalesENQ resolves to POSIndex, 1, 3, 0.
                If m_dtrow("Operations") = "POSTrSalesENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(2).Checked = True
                End If

                ' POSTrSalesDiscountMOD is a fourth child of Sales, at index 3 after ENQ, DAT and
                ' MOD. It starts with POSTrSales, but the POSTrSales test above fails for it
                ' because the whole string differs.
                If m_dtrow("Operations") = "POSTrSalesDiscountMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(3).Nodes(3).Checked = True
                End If

                ' POSTrInvoice is Tr child 4. POSRptInvoiceRpt is a report leaf, and
                ' ARPRecTrInvoices belongs under the ARP root.
                If m_dtrow("Operations") = "POSTrInvoice" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrInvoiceENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrInvoiceDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrInvoiceMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(4).Nodes(2).Checked = True
                End If
                ' POSTrReceipt is Tr child 5, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "POSTrReceipt" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrReceiptENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrReceiptDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrReceiptMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(5).Nodes(2).Checked = True
                End If
                ' POSTrSalesReturns also begins with POSTrSales. Exact matching sends it to Tr
                ' child 6 and leaves Sales at 3 untouched.
                If m_dtrow("Operations") = "POSTrSalesReturns" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesReturnsENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesReturnsDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesReturnsMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(6).Nodes(2).Checked = True
                End If
                ' POSTrProformaInvoice is Tr child 7, with ENQ, DAT and MOD below it.
                If m_dtrow("Operations") = "POSTrProformaInvoice" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrProformaInvoiceENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrProformaInvoiceDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrProformaInvoiceMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(7).Nodes(2).Checked = True
                End If
                ' POSTrSalesOrder is Tr child 8, the last of the note and sales screens that carry
                ' ENQ, DAT and MOD.
                If m_dtrow("Operations") = "POSTrSalesOrder" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesOrderENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesOrderDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSalesOrderMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(8).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrCustOpBal" Then
                    ' CustOpBal 9, ManPriceList 10, CustomerLoyalty 12 and SendSMS 13 are leaves.
                    ' ExpensesManager at 11 carries ENQ, DAT and MOD.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(9).Checked = True
                End If

                ' POSTrManPriceList is a leaf at Tr child 10. ARPRecManPriceList and
                ' WeightBridgeTrManPriceList are separate codes under other roots.
                If m_dtrow("Operations") = "POSTrManPriceList" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(10).Checked = True
                End If
                'Expenses Manager
                If m_dtrow("Operations") = "POSTrExpensesManager" Then
                    ' POSTrExpensesManager ticks Tr child 11. Its own row leaves the three
                    ' children below it unchanged.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Checked = True
                End If
                ' POSTrExpensesManagerENQ resolves to POSIndex, 1, 11, 0.
                If m_dtrow("Operations") = "POSTrExpensesManagerENQ" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrExpensesManagerDAT" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrExpensesManagerMOD" Then
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(11).Nodes(2).Checked = True
                End If
                'customer loyalty points
                If m_dtrow("Operations") = "POSTrCustomerLoyalty" Then
                    ' POSTrCustomerLoyalty begins with POSTrCust, like CustMgt and the note
                    ' screens, but it is a leaf at Tr child 12.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(12).Checked = True
                End If
                If m_dtrow("Operations") = "POSTrSendSMS" Then
                    ' POSTrSendSMS is the last Tr child, at 13, so Tr needs fourteen children for
                    ' every POS transaction code to resolve.
                    TreeView1.Nodes(POSIndex).Nodes(1).Nodes(13).Checked = True
                End If
                ' POSProc is the processing group at POSIndex, 2.
                If m_dtrow("Operations") = "POSProc" Then
                    TreeView1.Nodes(POSIndex).Nodes(2).Checked = True
                End If
                If m_dtrow("Operations") = "POSProcRepost" Then
                    ' Proc holds Repost 0 and EndYear 1.
                    TreeView1.Nodes(POSIndex).Nodes(2).Nodes(0).Checked = True
                End If
                ' POSProcEndYear is a leaf at POSIndex, 2, 1.
                If m_dtrow("Operations") = "POSProcEndYear" Then
                    TreeView1.Nodes(POSIndex).Nodes(2).Nodes(1).Checked = True
                End If

                ' POSRpt is the report group at POSIndex, 3.
                If m_dtrow("Operations") = "POSRpt" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "POSRptSalesRpt" Then
                    ' Rpt children run SalesRpt, SalesSum, SalesAnal, SalesSumByDates, InvoiceRpt,
                    ' OutstandingInv, DebtorsList, ListCustomers, DebtorsPaymentRpt and
                    ' UndeliveredSales at 0 to 9.
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(0).Checked = True
                End If

                ' POSRptSalesSum is report child 1. WeightBridgeRptSalesSum uses the same words
                ' but is a separate code under the weighbridge root.
                If m_dtrow("Operations") = "POSRptSalesSum" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(1).Checked = True
                End If

                ' POSRptSalesAnal is a leaf at POSIndex, 3, 2.
                If m_dtrow("Operations") = "POSRptSalesAnal" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(2).Checked = True
                End If

                ' POSRptSalesSumByDates begins with POSRptSalesSum. Exact matching keeps the two
                ' apart, at report children 3 and 1.
                If m_dtrow("Operations") = "POSRptSalesSumByDates" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(3).Checked = True
                End If

                ' POSRptInvoiceRpt is a leaf at POSIndex, 3, 4.
                If m_dtrow("Operations") = "POSRptInvoiceRpt" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(4).Checked = True
                End If

                ' POSRptOutstandingInv is a leaf at POSIndex, 3, 5.
                If m_dtrow("Operations") = "POSRptOutstandingInv" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(5).Checked = True
                End If

                ' POSRptDebtorsList is report child 6. SchoolRptDebtors is a separate code under
                ' the school root.
                If m_dtrow("Operations") = "POSRptDebtorsList" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(6).Checked = True
                End If

                ' POSRptListCustomers is a leaf at POSIndex, 3, 7.
                If m_dtrow("Operations") = "POSRptListCustomers" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(7).Checked = True
                End If

                ' POSRptDebtorsPaymentRpt at index 8 shares the word Debtors with DebtorsList at
                ' 6, but each is compared as a whole string.
                If m_dtrow("Operations") = "POSRptDebtorsPaymentRpt" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(8).Checked = True
                End If

                ' POSRptUndeliveredSales at index 9 is the last POS code, so Rpt needs ten
                ' children.
                If m_dtrow("Operations") = "POSRptUndeliveredSales" Then
                    TreeView1.Nodes(POSIndex).Nodes(3).Nodes(9).Checked = True
                End If
            End If

            'SCHOOLS
            If SchoolIndex > 0 Then

                If m_dtrow("Operations") = "School" Then
                    ' Under the School root the children are Settings 0, School 1, Proc 2 and Rpt
                    ' 3. School-level codes repeat the word, as in SchoolSchoolStudMgt.
                    TreeView1.Nodes(SchoolIndex).Checked = True
                End If

                ' SchoolSettings is the setup group at SchoolIndex, 0.
                If m_dtrow("Operations") = "SchoolSettings" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "SchoolSettingsEntDef" Then
                    ' Settings holds EntDef 0, with ENQ, DAT and MOD below it, then Parameters 1,
                    ' GradeMgt 2, InvRecSet 3, TimeTabMgt 4 and LinkUID 5.
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' SchoolSettingsEntDefENQ resolves to SchoolIndex, 0, 0, 0.
                If m_dtrow("Operations") = "SchoolSettingsEntDefENQ" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "SchoolSettingsEntDefDAT" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "SchoolSettingsEntDefMOD" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' SchoolSettingsParameters is a leaf at SchoolIndex, 0, 1.
                If m_dtrow("Operations") = "SchoolSettingsParameters" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' SchoolSettingsGradeMgt is a leaf at setup child 2.
                If m_dtrow("Operations") = "SchoolSettingsGradeMgt" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(2).Checked = True
                End If

                ' SchoolSettingsInvRecSet is a leaf at setup child 3.
                If m_dtrow("Operations") = "SchoolSettingsInvRecSet" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(3).Checked = True
                End If

                ' SchoolSettingsTimeTabMgt is a leaf at setup child 4.
                If m_dtrow("Operations") = "SchoolSettingsTimeTabMgt" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(4).Checked = True
                End If

                ' SchoolSettingsLinkUID at index 5 is the last setup child, so Settings needs six
                ' children.
                If m_dtrow("Operations") = "SchoolSettingsLinkUID" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(0).Nodes(5).Checked = True
                End If

                'school records
                If m_dtrow("Operations") = "SchoolSchool" Then
                    ' SchoolSchool ticks the group at SchoolIndex, 1. Each school code starts with
                    ' School, but only the exact string School ticks the root.
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolStudMgt" Then
                    ' The School node holds StudMgt 0 and ParentMgt 1, each with ENQ, DAT and MOD.
                    ' Scores 2, GenResult 3 and Promotion 4 have no children.
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Checked = True
                End If
                ' SchoolSchoolStudMgtENQ resolves to SchoolIndex, 1, 0, 0.
                If m_dtrow("Operations") = "SchoolSchoolStudMgtENQ" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolStudMgtDAT" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolStudMgtMOD" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                'parent management
                If m_dtrow("Operations") = "SchoolSchoolParentMgt" Then
                    ' SchoolSchoolParentMgt is at SchoolIndex, 1, 1, with ENQ, DAT and MOD below
                    ' it.
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolParentMgtENQ" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolParentMgtDAT" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolParentMgtMOD" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(1).Nodes(2).Checked = True
                End If

                ' SchoolSchoolScores is a leaf at SchoolIndex, 1, 2.
                If m_dtrow("Operations") = "SchoolSchoolScores" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(2).Checked = True
                End If
                ' SchoolSchoolGenResult is a leaf at SchoolIndex, 1, 3.
                If m_dtrow("Operations") = "SchoolSchoolGenResult" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(3).Checked = True
                End If
                ' SchoolSchoolPromotion is a leaf at SchoolIndex, 1, 4.
                If m_dtrow("Operations") = "SchoolSchoolPromotion" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(4).Checked = True
                End If

                'school fees
                If m_dtrow("Operations") = "SchoolSchoolInvoice" Then
                    ' Invoice 5 and Receipt 6 carry ENQ, DAT and MOD. Prefect 7, GradStopAdm 8 and
                    ' Attend 9 have no children.
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Checked = True
                End If
                ' SchoolSchoolInvoiceENQ resolves to SchoolIndex, 1, 5, 0.
                If m_dtrow("Operations") = "SchoolSchoolInvoiceENQ" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolInvoiceDAT" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolInvoiceMOD" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(5).Nodes(2).Checked = True
                End If


                ' SchoolSchoolReceipt is child 6 of the School group, with ENQ, DAT and MOD below
                ' it.
                If m_dtrow("Operations") = "SchoolSchoolReceipt" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolReceiptENQ" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolReceiptDAT" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "SchoolSchoolReceiptMOD" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(6).Nodes(2).Checked = True
                End If


                ' SchoolSchoolPrefect is a leaf at SchoolIndex, 1, 7. SchoolRptPrintPrefects is a
                ' separate report box.
                If m_dtrow("Operations") = "SchoolSchoolPrefect" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(7).Checked = True
                End If
                ' SchoolSchoolGradStopAdm is a leaf at SchoolIndex, 1, 8.
                If m_dtrow("Operations") = "SchoolSchoolGradStopAdm" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(8).Checked = True
                End If
                ' SchoolSchoolAttend at index 9 is the last child of the School group, so that
                ' group needs ten children.
                If m_dtrow("Operations") = "SchoolSchoolAttend" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(1).Nodes(9).Checked = True
                End If

                'SCHOOL PROCESSING
                If m_dtrow("Operations") = "SchoolProc" Then
                    ' SchoolProc is the processing group at SchoolIndex, 2.
                    TreeView1.Nodes(SchoolIndex).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "SchoolProcRepost" Then
                    ' Proc holds Repost 0 and EndYear 1.
                    TreeView1.Nodes(SchoolIndex).Nodes(2).Nodes(0).Checked = True
                End If

                ' SchoolProcEndYear is a leaf at SchoolIndex, 2, 1.
                If m_dtrow("Operations") = "SchoolProcEndYear" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(2).Nodes(1).Checked = True
                End If

                ' SchoolRpt is the report group at SchoolIndex, 3.
                If m_dtrow("Operations") = "SchoolRpt" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "SchoolRptListStud" Then
                    ' Rpt holds ListStud 0, Debtors 1 and PrintPrefects 2.
                    TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(0).Checked = True
                End If
                ' SchoolRptDebtors is a leaf at SchoolIndex, 3, 1.
                If m_dtrow("Operations") = "SchoolRptDebtors" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(1).Checked = True
                End If
                ' SchoolRptPrintPrefects at SchoolIndex, 3, 2 is the last school code.
                If m_dtrow("Operations") = "SchoolRptPrintPrefects" Then
                    TreeView1.Nodes(SchoolIndex).Nodes(3).Nodes(2).Checked = True
                End If

            End If

            'WEIGHT BRIDGE 

            If WeightBridgeIndex > 0 Then

                If m_dtrow("Operations") = "WeightBridge" Then
                    ' Under the WeightBridge root the children are Settings 0, Tr 1, Proc 2 and
                    ' Rpt 3.
                    TreeView1.Nodes(WeightBridgeIndex).Checked = True
                End If

                ' WeightBridgeSettings is the setup group at WeightBridgeIndex, 0.
                If m_dtrow("Operations") = "WeightBridgeSettings" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeSettingsEntDef" Then
                    ' Settings holds EntDef 0, with ENQ, DAT and MOD below it, then Parameters 1,
                    ' WBSettings 2, Authorise 3 and DefaultPrinter 4.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Checked = True
                End If

                ' WeightBridgeSettingsEntDefENQ resolves to WeightBridgeIndex, 0, 0, 0.
                If m_dtrow("Operations") = "WeightBridgeSettingsEntDefENQ" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeSettingsEntDefDAT" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeSettingsEntDefMOD" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If

                ' WeightBridgeSettingsParameters is a leaf at WeightBridgeIndex, 0, 1.
                If m_dtrow("Operations") = "WeightBridgeSettingsParameters" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(1).Checked = True
                End If

                ' WeightBridgeSettingsWBSettings is a leaf at setup child 2.
                If m_dtrow("Operations") = "WeightBridgeSettingsWBSettings" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(2).Checked = True
                End If

                ' WeightBridgeSettingsAuthorise is a leaf at setup child 3 under this root only.
                ' It has no link to the AuthIndex block.
                If m_dtrow("Operations") = "WeightBridgeSettingsAuthorise" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(3).Checked = True
                End If

                ' WeightBridgeSettingsDefaultPrinter at index 4 is the last setup child, so
                ' Settings needs five children.
                If m_dtrow("Operations") = "WeightBridgeSettingsDefaultPrinter" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(0).Nodes(4).Checked = True
                End If


                'customer records
                If m_dtrow("Operations") = "WeightBridgeTr" Then
                    ' WeightBridgeTr is the transaction group at WeightBridgeIndex, 1.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "WeightBridgeTrCust" Then
                    ' Tr holds Cust 0, GenWeightBill 1 and ManPriceList 2. Cust is one level
                    ' deeper than the other screens here. Its children are CustMgt 0, CustOpBal 1,
                    ' DirCustDep 2, CusDiscountMgt 3 and CusAllocMgt 4.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Checked = True
                End If
                ' Cust appears twice. Cust is the group at 1, 0 and CustMgt is its child at 0,
                ' which gives WeightBridgeIndex, 1, 0, 0.
                If m_dtrow("Operations") = "WeightBridgeTrCustCustMgt" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Checked = True
                End If
                ' Five indexes: WeightBridgeIndex, then Tr 1, Cust 0, CustMgt 0 and ENQ 0.
                If m_dtrow("Operations") = "WeightBridgeTrCustCustMgtENQ" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(0).Checked = True
                End If
                If m_dtrow("Operations") = "WeightBridgeTrCustCustMgtDAT" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(1).Checked = True
                End If
                If m_dtrow("Operations") = "WeightBridgeTrCustCustMgtMOD" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(0).Nodes(2).Checked = True
                End If


                If m_dtrow("Operations") = "WeightBridgeTrCustCustOpBal" Then
                    ' CustOpBal and CusDiscountMgt are leaves. CustMgt, DirCustDep and CusAllocMgt
                    ' each carry ENQ, DAT and MOD at 0 to 2.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(1).Checked = True
                End If


                ' WeightBridgeTrCustDirCustDep is Cust child 2, at WeightBridgeIndex, 1, 0, 2.
                If m_dtrow("Operations") = "WeightBridgeTrCustDirCustDep" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Checked = True
                End If

                ' WeightBridgeTrCustDirCustDepENQ resolves to WeightBridgeIndex, 1, 0, 2, 0.
                If m_dtrow("Operations") = "WeightBridgeTrCustDirCustDepENQ" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrCustDirCustDepDAT" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrCustDirCustDepMOD" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(2).Nodes(2).Checked = True
                End If


                ' This segment is spelled Cus, while CustMgt and CustOpBal use Cust. A stored row
                ' must carry the exact spelling to tick the box at Cust child 3.
                If m_dtrow("Operations") = "WeightBridgeTrCustCusDiscountMgt" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(3).Checked = True
                End If

                ' WeightBridgeTrCustCusAllocMgt at Cust child 4 is the last Cust child, so Cust
                ' needs five children.
                If m_dtrow("Operations") = "WeightBridgeTrCustCusAllocMgt" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Checked = True
                End If


                ' WeightBridgeTrCustCusAllocMgtENQ resolves to WeightBridgeIndex, 1, 0, 4, 0.
                If m_dtrow("Operations") = "WeightBridgeTrCustCusAllocMgtENQ" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(0).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrCustCusAllocMgtDAT" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrCustCusAllocMgtMOD" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(0).Nodes(4).Nodes(2).Checked = True
                End If

                'customer weight bills
                If m_dtrow("Operations") = "WeightBridgeTrGenWeightBill" Then
                    ' WeightBridgeTrGenWeightBill is Tr child 1. Its own row ticks only this box.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrGenWeightBillENQ" Then
                    ' GenWeightBill carries ENQ, DAT and MOD. ManPriceList at 2 is a leaf.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(0).Checked = True
                End If

                ' WeightBridgeTrGenWeightBillDAT resolves to WeightBridgeIndex, 1, 1, 1.
                If m_dtrow("Operations") = "WeightBridgeTrGenWeightBillDAT" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(1).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeTrGenWeightBillMOD" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(1).Nodes(2).Checked = True
                End If

                ' WeightBridgeTrManPriceList at Tr child 2 is the last weighbridge transaction
                ' entry.
                If m_dtrow("Operations") = "WeightBridgeTrManPriceList" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(1).Nodes(2).Checked = True
                End If


                ' WeightBridgeProc is the processing group at WeightBridgeIndex, 2.
                If m_dtrow("Operations") = "WeightBridgeProc" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(2).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeProcEndYear" Then
                    ' Proc has one child, EndYear at 0.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(2).Nodes(0).Checked = True
                End If

                ' WeightBridgeRpt is the report group at WeightBridgeIndex, 3.
                If m_dtrow("Operations") = "WeightBridgeRpt" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Checked = True
                End If

                If m_dtrow("Operations") = "WeightBridgeRptSalesRpt" Then
                    ' Rpt holds SalesRpt 0, SalesSum 1 and SalesAnal 2.
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(0).Checked = True
                End If

                ' WeightBridgeRptSalesSum is a leaf at WeightBridgeIndex, 3, 1.
                If m_dtrow("Operations") = "WeightBridgeRptSalesSum" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(1).Checked = True
                End If

                ' WeightBridgeRptSalesAnal at WeightBridgeIndex, 3, 2 is the last code tested for
                ' each row. After it the loop moves on to the next row.
                If m_dtrow("Operations") = "WeightBridgeRptSalesAnal" Then
                    TreeView1.Nodes(WeightBridgeIndex).Nodes(3).Nodes(2).Checked = True
                End If

            End If


        Next i

    End Sub

#End Region

End Class
