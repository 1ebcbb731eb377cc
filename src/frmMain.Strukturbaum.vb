' Keeps a tree of module types and modules, two address grids and a panel of status pictures in
' step with the shared ModulGlobal table. In that table, row 0 of each type holds the type's own
' data and count, and rows 1 to ModulAnzahl hold its modules. Selecting a tree node runs the
' AfterSelect handler, which sets the shared AktTyp and AktNr, shows that type's pictures and
' starts or stops the COM refresh by module status. The grid handlers build a node path for
' FindNode and rely on AfterSelect to set AktTyp and AktNr. A right-click either opens a module
' name for editing, after which AfterLabelEdit writes the name into SYS_ARRAY and starts an
' update, or clears a whole type and sends one delete message per module.
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------
    '
    ' 3.3.2	procedure Register_Modul_Bilder_Show
    '
    '------------------------------------------------------------------------------
    Public Sub Register_Modul_Bilder_Show(ByVal ModTyp As Integer)
        '
        If ((ModTyp <> 0) And (ModTyp <= MaxTyp)) Then
            ' Only a type index from 1 to MaxTyp gets here. The main picture and every flag/image
            ' pair are read from row 0, the type record, so all modules of one type show the same
            ' pictures.
            pic_Status_Decoder.Visible = True
            pic_Status_Decoder.Image = ModulGlobal(ModTyp, 0).ModulImage

            ' redmenue images
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(1) = True Then
                ' Each of the 19 menu slots controls one picture box, but the slot numbers do not
                ' follow the box numbers. Slots 1 to 8 go to LED01, 03, 06, 08, 12, 14, 17 and 19,
                ' and slots 9 to 19 go to LED02, 04, 05, 07, 13, 15, 16, 18, 09, 10 and 11. A
                ' hidden box keeps its last Image.
                pic_Status_LED01.Visible = True
                pic_Status_LED01.Image = ModulGlobal(ModTyp, 0).ModulRMImage(1)
            Else
                pic_Status_LED01.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(2) = True Then
                pic_Status_LED03.Visible = True
                pic_Status_LED03.Image = ModulGlobal(ModTyp, 0).ModulRMImage(2)
            Else
                pic_Status_LED03.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(3) = True Then
                pic_Status_LED06.Visible = True
                pic_Status_LED06.Image = ModulGlobal(ModTyp, 0).ModulRMImage(3)
            Else
                pic_Status_LED06.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(4) = True Then
                pic_Status_LED08.Visible = True
                pic_Status_LED08.Image = ModulGlobal(ModTyp, 0).ModulRMImage(4)
            Else
                pic_Status_LED08.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(5) = True Then
                pic_Status_LED12.Visible = True
                pic_Status_LED12.Image = ModulGlobal(ModTyp, 0).ModulRMImage(5)
            Else
                pic_Status_LED12.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(6) = True Then
                pic_Status_LED14.Visible = True
                pic_Status_LED14.Image = ModulGlobal(ModTyp, 0).ModulRMImage(6)
            Else
                pic_Status_LED14.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(7) = True Then
                pic_Status_LED17.Visible = True
                pic_Status_LED17.Image = ModulGlobal(ModTyp, 0).ModulRMImage(7)
            Else
                pic_Status_LED17.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(8) = True Then
                pic_Status_LED19.Visible = True
                pic_Status_LED19.Image = ModulGlobal(ModTyp, 0).ModulRMImage(8)
            Else
                pic_Status_LED19.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(9) = True Then
                pic_Status_LED02.Visible = True
                pic_Status_LED02.Image = ModulGlobal(ModTyp, 0).ModulRMImage(9)
            Else
                pic_Status_LED02.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(10) = True Then
                pic_Status_LED04.Visible = True
                pic_Status_LED04.Image = ModulGlobal(ModTyp, 0).ModulRMImage(10)
            Else
                pic_Status_LED04.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(11) = True Then
                pic_Status_LED05.Visible = True
                pic_Status_LED05.Image = ModulGlobal(ModTyp, 0).ModulRMImage(11)
            Else
                pic_Status_LED05.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(12) = True Then
                pic_Status_LED07.Visible = True
                pic_Status_LED07.Image = ModulGlobal(ModTyp, 0).ModulRMImage(12)
            Else
                pic_Status_LED07.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(13) = True Then
                pic_Status_LED13.Visible = True
                pic_Status_LED13.Image = ModulGlobal(ModTyp, 0).ModulRMImage(13)
            Else
                pic_Status_LED13.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(14) = True Then
                pic_Status_LED15.Visible = True
                pic_Status_LED15.Image = ModulGlobal(ModTyp, 0).ModulRMImage(14)
            Else
                pic_Status_LED15.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(15) = True Then
                pic_Status_LED16.Visible = True
                pic_Status_LED16.Image = ModulGlobal(ModTyp, 0).ModulRMImage(15)
            Else
                pic_Status_LED16.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(16) = True Then
                pic_Status_LED18.Visible = True
                pic_Status_LED18.Image = ModulGlobal(ModTyp, 0).ModulRMImage(16)
            Else
                pic_Status_LED18.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(17) = True Then
                pic_Status_LED09.Visible = True
                pic_Status_LED09.Image = ModulGlobal(ModTyp, 0).ModulRMImage(17)
            Else
                pic_Status_LED09.Visible = False
            End If
            If ModulGlobal(ModTyp, 0).ModulRMImageOn(18) = True Then
                pic_Status_LED10.Visible = True
                pic_Status_LED10.Image = ModulGlobal(ModTyp, 0).ModulRMImage(18)
            Else
                pic_Status_LED10.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulRMImageOn(19) = True Then
                pic_Status_LED11.Visible = True
                pic_Status_LED11.Image = ModulGlobal(ModTyp, 0).ModulRMImage(19)
            Else
                pic_Status_LED11.Visible = False
            End If
            ' redmenue images

            If ModulGlobal(ModTyp, 0).ModulTImageOn(1) = True Then
                ' The eight T slots map in order onto ASM01 to ASM08, with the same show-or-hide
                ' rule as the menu slots.
                pic_Status_ASM01.Visible = True
                pic_Status_ASM01.Image = ModulGlobal(ModTyp, 0).ModulTImage(1)
            Else
                pic_Status_ASM01.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(2) = True Then
                pic_Status_ASM02.Visible = True
                pic_Status_ASM02.Image = ModulGlobal(ModTyp, 0).ModulTImage(2)
            Else
                pic_Status_ASM02.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(3) = True Then
                pic_Status_ASM03.Visible = True
                pic_Status_ASM03.Image = ModulGlobal(ModTyp, 0).ModulTImage(3)
            Else
                pic_Status_ASM03.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(4) = True Then
                pic_Status_ASM04.Visible = True
                pic_Status_ASM04.Image = ModulGlobal(ModTyp, 0).ModulTImage(4)
            Else
                pic_Status_ASM04.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(5) = True Then
                pic_Status_ASM05.Visible = True
                pic_Status_ASM05.Image = ModulGlobal(ModTyp, 0).ModulTImage(5)
            Else
                pic_Status_ASM05.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(6) = True Then
                pic_Status_ASM06.Visible = True
                pic_Status_ASM06.Image = ModulGlobal(ModTyp, 0).ModulTImage(6)
            Else
                pic_Status_ASM06.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(7) = True Then
                pic_Status_ASM07.Visible = True
                pic_Status_ASM07.Image = ModulGlobal(ModTyp, 0).ModulTImage(7)
            Else
                pic_Status_ASM07.Visible = False
            End If

            If ModulGlobal(ModTyp, 0).ModulTImageOn(8) = True Then
                pic_Status_ASM08.Visible = True
                pic_Status_ASM08.Image = ModulGlobal(ModTyp, 0).ModulTImage(8)
            Else
                pic_Status_ASM08.Visible = False
            End If
        Else
            ' This branch runs for type index 0, which Strukturbaum_GetTypIndex returns for the
            ' root node and for unreadable text, and for any index above MaxTyp. It hides all 28
            ' boxes: the decoder picture, 19 LED boxes and 8 ASM boxes.
            pic_Status_Decoder.Visible = False
            pic_Status_LED01.Visible = False
            pic_Status_LED02.Visible = False
            pic_Status_LED03.Visible = False
            pic_Status_LED04.Visible = False
            pic_Status_LED05.Visible = False
            pic_Status_LED06.Visible = False
            pic_Status_LED07.Visible = False
            pic_Status_LED08.Visible = False
            pic_Status_LED09.Visible = False
            pic_Status_LED10.Visible = False
            pic_Status_LED11.Visible = False
            pic_Status_LED12.Visible = False
            pic_Status_LED13.Visible = False
            pic_Status_LED14.Visible = False
            pic_Status_LED15.Visible = False
            pic_Status_LED16.Visible = False
            pic_Status_LED17.Visible = False
            pic_Status_LED18.Visible = False
            pic_Status_LED19.Visible = False
            pic_Status_ASM01.Visible = False
            pic_Status_ASM02.Visible = False
            pic_Status_ASM03.Visible = False
            pic_Status_ASM04.Visible = False
            pic_Status_ASM05.Visible = False
            pic_Status_ASM06.Visible = False
            pic_Status_ASM07.Visible = False
            pic_Status_ASM08.Visible = False
        End If
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.3.13a procedure Register_DataGridViewS88_CellContent
    '
    '------------------------------------------------------------------------------
    Public Sub Register_DataGridViewS88_CellContent()
        Dim ModName As String
        Dim S88Nr As String
        Dim DataGridLineNr As Integer
        Dim lData As Integer
        Dim lSearch As String
        Dim lRows As Integer
        Dim i As Integer

        ' If no cell is selected, nothing happens. Otherwise only the row of the first selected
        ' cell is used.
        Dim Anzahl As Integer = dgv_AdressenS88Base.GetCellCount(DataGridViewElementStates.Selected)

        If Anzahl > 0 Then
            ' get type and number of module from DataGridView
            '
            DataGridLineNr = dgv_AdressenS88Base.SelectedCells(0).RowIndex
            ' The columns follow the row layout in Register_DataGridViewS88_btnS88Melder. Column 1
            ' (ModulBezeichner) becomes the middle path segment, column 2 (ModulName) the leaf
            ' text, and column 3 (ModulNr) the module number that must match AktNr.
            ModName = dgv_AdressenS88Base.Rows(DataGridLineNr).Cells(2).Value()
            S88Nr = dgv_AdressenS88Base.Rows(DataGridLineNr).Cells(1).Value()

            ' get index in DataGridView
            '
            lData = dgv_AdressenS88Base.Rows(DataGridLineNr).Cells(3).Value()

            ' A row with "mbc-88" in column 1 and "Gleis1" in column 2 gives the path
            ' "FENVEZO\mbc-88\Gleis1". The backslash is the TreeView's default path separator.
            lSearch = "FENVEZO\" + S88Nr + "\" + ModName
            Do
                ' Setting SelectedNode raises AfterSelect, and that handler sets AktTyp and AktNr.
                ' The loop repeats until the handler has landed on the module whose name and
                ' number match this row, or ends when no node has that path.
                tv_Strukturbaum.SelectedNode = FindNode(tv_Strukturbaum.Nodes, lSearch)
                ' Moves focus to the tree so the newly selected node shows as active.
                Me.tv_Strukturbaum.Select()
            Loop Until tv_Strukturbaum.SelectedNode Is Nothing OrElse (((ModulGlobal(AktTyp, AktNr).ModulName = ModName) And (AktNr = lData)))

            ' After navigating, the view switches to the first tab page.
            tab_Control.SelectedTab = tab_Control.TabPages(0)
            tab_Control.TabPages(0).Show()
        End If
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.4.18a procedure Register_DataGridViewS88_btnS88Melder
    '
    '------------------------------------------------------------------------------
    Public Sub Register_DataGridViewS88_btnS88Melder()
        Dim i As Integer
        Dim Anzahl As Integer
        Dim Modul As String

        ' Empties the grid before it is rebuilt. SelectAll marks the rows, and each pass removes
        ' the first still-selected row, because every removal shifts the remaining indices.
        dgv_AdressenS88Base.SelectAll()
        While dgv_AdressenS88Base.SelectedRows.Count > 0
            dgv_AdressenS88Base.Rows.RemoveAt(dgv_AdressenS88Base.SelectedRows(0).Index)
        End While

        ' Each feedback-capable type adds ModulAnzahl rows from its module rows, 1 to ModulAnzahl.
        ' A count of 0 skips that type.
        Anzahl = ModulGlobal(TypNr_mbc88, 0).ModulAnzahl
        For i = 1 To Anzahl
            ' For this type, S88ModHalbNr picks which half of the address is used. With S88ModNr
            ' "3" and a half number other than 0, column 0 reads "3: 9-16"; with 0 it reads "3:
            ' 1-8".
            If ModulGlobal(TypNr_mbc88, i).mbc88.S88ModHalbNr = 0 Then
                Modul = ": 1-8"
            Else
                Modul = ": 9-16"
            End If
            ' Val turns S88ModNr into a number, and & turns it back into text, so column 0 always
            ' holds a string. The other three columns give the values that
            ' Register_DataGridViewS88_CellContent later reads back.
            dgv_AdressenS88Base.Rows.Add(Val(ModulGlobal(TypNr_mbc88, i).mbc88.S88ModNr) & Modul,
                                         ModulGlobal(TypNr_mbc88, i).ModulBezeichner,
                                         ModulGlobal(TypNr_mbc88, i).ModulName,
                                         ModulGlobal(TypNr_mbc88, i).ModulNr)
        Next

        ' Each remaining type uses a fixed range suffix and no half-address test. Its module data
        ' sits in the member named after the type.
        Anzahl = ModulGlobal(TypNr_mbc90, 0).ModulAnzahl
        For i = 1 To Anzahl
            dgv_AdressenS88Base.Rows.Add(Val(ModulGlobal(TypNr_mbc90, i).mbc90.S88ModNr) & ": 1-16",
                                         ModulGlobal(TypNr_mbc90, i).ModulBezeichner,
                                         ModulGlobal(TypNr_mbc90, i).ModulName,
                                         ModulGlobal(TypNr_mbc90, i).ModulNr)
        Next

        Anzahl = ModulGlobal(TypNr_mbc92, 0).ModulAnzahl
        For i = 1 To Anzahl
            dgv_AdressenS88Base.Rows.Add(Val(ModulGlobal(TypNr_mbc92, i).mbc92.S88ModNr) & ": 1-10",
                                         ModulGlobal(TypNr_mbc92, i).ModulBezeichner,
                                         ModulGlobal(TypNr_mbc92, i).ModulName,
                                         ModulGlobal(TypNr_mbc92, i).ModulNr)
        Next

        Anzahl = ModulGlobal(TypNr_mbc85, 0).ModulAnzahl
        For i = 1 To Anzahl
            dgv_AdressenS88Base.Rows.Add(Val(ModulGlobal(TypNr_mbc85, i).mbc85.S88ModNr) & ": 1-12",
                                         ModulGlobal(TypNr_mbc85, i).ModulBezeichner,
                                         ModulGlobal(TypNr_mbc85, i).ModulName,
                                         ModulGlobal(TypNr_mbc85, i).ModulNr)
        Next

        Anzahl = ModulGlobal(TypNr_mbc86, 0).ModulAnzahl
        For i = 1 To Anzahl
            dgv_AdressenS88Base.Rows.Add(Val(ModulGlobal(TypNr_mbc86, i).mbc86.S88ModNr) & ": 1-8",
                                         ModulGlobal(TypNr_mbc86, i).ModulBezeichner,
                                         ModulGlobal(TypNr_mbc86, i).ModulName,
                                         ModulGlobal(TypNr_mbc86, i).ModulNr)
        Next


        ' Sorting on column 0 mixes the rows of all types by their address text.
        dgv_AdressenS88Base.Sort(dgv_AdressenS88Base.Columns(0), ListSortDirection.Ascending)
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.3.14a procedure Register_DataGridViewLocID_CellContent
    '
    '------------------------------------------------------------------------------
    Public Sub Register_DataGridViewLocID_CellContent()
        Dim ModName As String
        Dim LocID As String
        Dim DataGridLineNr As Integer
        Dim lData As Integer
        Dim lSearch As String
        Dim lRows As Integer
        Dim i As Integer

        Dim Anzahl As Integer = dgv_AdressenLocID.GetCellCount(DataGridViewElementStates.Selected)

        If Anzahl > 0 Then
            ' get type and number of module from DataGridView
            '
            COMRefreshStop()
            COMUpdateStop()

            ' Column 1 holds ModulBezeichner and is used as the middle path segment. The row
            ' layout comes from Register_DataGridViewLocID_btnLocID_Add.
            DataGridLineNr = dgv_AdressenLocID.SelectedCells(0).RowIndex
            ModName = dgv_AdressenLocID.Rows(DataGridLineNr).Cells(2).Value()
            LocID = dgv_AdressenLocID.Rows(DataGridLineNr).Cells(1).Value()

            ' get index in DataGridView
            '
            lData = dgv_AdressenLocID.Rows(DataGridLineNr).Cells(3).Value()

            ' With the same backslash path as the feedback grid, a row with "mbc-84" and "Lok1"
            ' looks up "FENVEZO\mbc-84\Lok1".
            lSearch = "FENVEZO\" + LocID + "\" + ModName
            Do
                ' This loop ends when AfterSelect has set AktNr to the module number from
                ' column 3, or when no node has that path. Unlike the feedback list, the name is
                ' not compared.
                tv_Strukturbaum.SelectedNode = FindNode(tv_Strukturbaum.Nodes, lSearch)
                Me.tv_Strukturbaum.Select()
            Loop Until tv_Strukturbaum.SelectedNode Is Nothing OrElse (AktNr = lData)

            ' As in the feedback grid, the first tab page is shown once the tree is on the target
            ' module.
            tab_Control.SelectedTab = tab_Control.TabPages(0)
            tab_Control.TabPages(0).Show()
        End If
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.4.18b procedure Register_DataGridViewLocID_btnLocID
    '
    '------------------------------------------------------------------------------
    Public Sub Register_DataGridViewLocID_btnLocID()
        Dim i As Integer
        Dim Anzahl As Integer

        ' Clears every row by repeatedly removing the first selected one, the same way as the
        ' feedback grid.
        dgv_AdressenLocID.SelectAll()
        While dgv_AdressenLocID.SelectedRows.Count > 0
            dgv_AdressenLocID.Rows.RemoveAt(dgv_AdressenLocID.SelectedRows(0).Index)
        End While

        ' These are ModulGlobal type indices. Going by Strukturbaum_GetTypIndex, 4, 5 and 12 are
        ' the rows for "mbc-83", "mbc-84" and "mbc-91".
        Register_DataGridViewLocID_btnLocID_Add(4)
        Register_DataGridViewLocID_btnLocID_Add(5)
        Register_DataGridViewLocID_btnLocID_Add(12)

        dgv_AdressenLocID.Sort(dgv_AdressenLocID.Columns(0), ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Adds the modules of one type to the loco ID grid. The columns match what
    ''' Register_DataGridViewLocID_CellContent reads: 1 is the path segment, 2 the name and 3 the
    ''' module number.
    ''' </summary>
    Private Sub Register_DataGridViewLocID_btnLocID_Add(ModTyp As Integer)
        Dim i As Integer
        Dim Anzahl As Integer

        Anzahl = ModulGlobal(ModTyp, 0).ModulAnzahl
        For i = 1 To Anzahl
            ' Only modules whose ModulStatus is 2 are listed; all others of the type are skipped.
            If ModulGlobal(ModTyp, i).ModulStatus = 2 Then
                dgv_AdressenLocID.Rows.Add(Register_Get_MMAddr(0, ModTyp, i),
                                         ModulGlobal(ModTyp, i).ModulBezeichner,
                                         ModulGlobal(ModTyp, i).ModulName,
                                         ModulGlobal(ModTyp, i).ModulNr)
            End If
        Next
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.4.20 procedure Strukturbaum_NodeMouseClick
    '
    ' delete tree-element
    '
    '------------------------------------------------------------------------------
    Private Sub Strukturbaum_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv_Strukturbaum.NodeMouseClick
        Dim Index As Integer
        Dim TypIndex As Integer
        Dim i As Integer

        ' The node is taken from the click position, so it can be Nothing when the click is on
        ' empty space.
        Dim SelNode As TreeNode = tv_Strukturbaum.GetNodeAt(e.X, e.Y)

        ' Any click first turns label editing off. The tree allows editing only for the single
        ' right-click rename set up below.
        If tv_Strukturbaum.LabelEdit = True Then
            tv_Strukturbaum.LabelEdit = False
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ((SelNode IsNot Nothing) And (SelNode.Parent IsNot Nothing)) Then
                ' Module nodes have a parent and text that does not start with "mbc". The root has
                ' no parent and type nodes start with "mbc", so both are left out here.
                If (Microsoft.VisualBasic.Left(SelNode.Text, 3) <> "mbc") Then
                    ' Selecting the node raises AfterSelect, which sets AktTyp and AktNr.
                    ' AfterLabelEdit writes to exactly that module.
                    tv_Strukturbaum.SelectedNode = SelNode
                    ' Module rows in ModulGlobal start at 1 because row 0 is the type record. The
                    ' third child node (Index 2) is therefore row 3.
                    Index = SelNode.Index + 1
                    TypIndex = Strukturbaum_GetTypIndex(SelNode.Parent.Text)
                    If ((SelNode.IsEditing = False) And
                            (ModulGlobal(TypIndex, Index).ModulStatus = 2)) Then
                        ' The tree accepts BeginEdit only while LabelEdit is True, so the flag is
                        ' set first. Only modules with status 2 can be renamed.
                        tv_Strukturbaum.LabelEdit = True
                        SelNode.BeginEdit()
                    End If
                End If
            End If

            If ((SelNode IsNot Nothing) And (SelNode.Parent IsNot Nothing)) Then
                ' Matches type nodes such as "mbc-85": six characters starting with "mbc". The
                ' clear is offered only while a Bluetooth or RS232 thread is active, and only
                ' after a Yes in the localized confirm box.
                If ((Len(SelNode.Text) = 6) And (Microsoft.VisualBasic.Left(SelNode.Text, 3) = "mbc")) Then
                    If ((BTThreadIsActive = True) Or (RS232ThreadIsActive = True)) Then
                        If (MsgBox(Sprachen(14, 1) + " '" + SelNode.Text + "' " + Sprachen(14, 2) +
                                vbCr + vbCr + Sprachen(14, 3) + vbCr + vbCr + Sprachen(14, 4) + " '" +
                                SelNode.Text + "' " + Sprachen(14, 5) + vbCr + vbCr + Sprachen(14, 6),
                                MsgBoxStyle.YesNo, Sprachen(14, 7)) = MsgBoxResult.Yes) Then
                            SelNode.Nodes.Clear()
                            TypIndex = Strukturbaum_GetTypIndex(SelNode.Text)
                            ' The old count is saved before ModulAnzahl is set to 0, so the loop
                            ' still sends a message for every module that existed. The module rows
                            ' are not cleared, only the count and the child nodes.
                            Index = ModulGlobal(TypIndex, 0).ModulAnzahl
                            ModulGlobal(TypIndex, 0).ModulAnzahl = 0
                            For i = 1 To Index
                                ' Each delete message is MsgMDDel followed by that module's
                                ' ModulMsgGUiD.
                                COMMsgSend(MsgMDDel & ModulGlobal(TypIndex, i).ModulMsgGUiD)
                            Next
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.4.21 procedure Strukturbaum_AfterLabelEdit
    '
    '------------------------------------------------------------------------------
    Private Sub Strukturbaum_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tv_Strukturbaum.AfterLabelEdit
        Dim Index As Integer
        Dim TypIndex As Integer
        Dim i As Integer
        Dim j As Object

        ' Label is Nothing when the user cancels the edit, and then nothing is written. Every
        ' rejected label below cancels the edit, shows a message from row 24 of Sprachen and
        ' reopens the editor on the same node.
        If Not (e.Label Is Nothing) Then
            If e.Label.Length > 0 Then
                If e.Label.IndexOfAny(New Char() {"@"c, "."c,
                                                  ","c, "!"c}) = -1 Then
                    ' A name is accepted only if it is not empty, contains none of @ . , ! and has
                    ' at most 18 characters. A 19-character name ends up here.
                    If e.Label.Length > 18 Then
                        e.CancelEdit = True
                        MessageBox.Show(Sprachen(24, 2) + vbCr + Sprachen(24, 3),
                              Sprachen(24, 1))
                        e.Node.BeginEdit()
                    Else
                        ' The name is written to ModulGlobal(AktTyp, AktNr), which AfterSelect set
                        ' when the right-click selected this node.
                        Index = e.Node.Index + 1
                        TypIndex = Strukturbaum_GetTypIndex(e.Node.Parent.Text)

                        ' The refresh is stopped before the name block in SYS_ARRAY is rewritten.
                        COMRefreshStop()

                        ' Each character's code from Asc goes through FormHEX into one slot,
                        ' starting at MBC_S_NAMEBLOCK. For "Gl", slot +0 gets the code 71 and slot
                        ' +1 gets 108.
                        For i = 0 To Len(e.Label) - 1
                            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_S_NAMEBLOCK + i) = FormHEX("0", 2, Asc(Mid(e.Label, i + 1, 1)))
                        Next
                        ' The rest of the block up to MBC_L_NAMEBLOCK - 1 is filled with "81". A
                        ' 5-character name fills slots +5 onward, so no text from a longer old
                        ' name remains.
                        For j = Len(e.Label) To MBC_L_NAMEBLOCK - 1
                            ModulGlobal(AktTyp, AktNr).SYS_ARRAY(MBC_S_NAMEBLOCK + j) = "81"
                        Next

                        ' The update covers the whole name block, from its first to its last slot,
                        ' and carries the EE_NAME tag.
                        COMUpdateStart(MBC_S_NAMEBLOCK, MBC_S_NAMEBLOCK + MBC_L_NAMEBLOCK - 1, EE_NAME)

                        ' Commits the new text to the node and turns label editing off, so later
                        ' clicks do not start an edit.
                        e.Node.EndEdit(False)
                        tv_Strukturbaum.LabelEdit = False
                    End If
                Else
                    e.CancelEdit = True
                    MessageBox.Show(Sprachen(24, 2) + vbCr + Sprachen(24, 4),
                      Sprachen(24, 1))
                    e.Node.BeginEdit()
                End If
            Else
                e.CancelEdit = True
                MessageBox.Show(Sprachen(24, 2) + vbCr + Sprachen(24, 5),
                                 Sprachen(24, 1))
                e.Node.BeginEdit()
            End If
        End If
    End Sub


    '------------------------------------------------------------------------------
    '
    ' procedure Strukturbaum_init
    '
    '------------------------------------------------------------------------------
    Public Sub Strukturbaum_Init()
        ' Image index 0 is used for the root and index 1 for every type node.
        tv_Strukturbaum.ImageList = MenueImage

        ' Nodes are added without clearing first, so the tree is expected to be empty. Every later
        ' access uses Nodes(0) as the root.
        tv_Strukturbaum.Nodes.Add("FENVEZO")
        tv_Strukturbaum.Nodes(0).ImageIndex = 0
        tv_Strukturbaum.Nodes(0).SelectedImageIndex = 0

        ' Each type node's position (0 to 12) is one less than its ModulGlobal type index from
        ' Strukturbaum_GetTypIndex. For example, "mbc-85" sits at position 5 and is type 6. Other
        ' methods look nodes up by this order and by the text.
        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-80") ' Index = 0
        tv_Strukturbaum.Nodes(0).Nodes(0).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(0).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-81") ' Index = 1
        tv_Strukturbaum.Nodes(0).Nodes(1).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(1).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-82") ' Index = 2
        tv_Strukturbaum.Nodes(0).Nodes(2).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(2).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-83") ' Index = 3
        tv_Strukturbaum.Nodes(0).Nodes(3).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(3).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-84") ' Index = 4
        tv_Strukturbaum.Nodes(0).Nodes(4).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(4).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-85") ' Index = 5
        tv_Strukturbaum.Nodes(0).Nodes(5).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(5).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-86") ' Index = 6
        tv_Strukturbaum.Nodes(0).Nodes(6).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(6).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-87") ' Index = 7
        tv_Strukturbaum.Nodes(0).Nodes(7).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(7).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-88") ' Index = 8
        tv_Strukturbaum.Nodes(0).Nodes(8).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(8).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-89") ' Index = 9
        tv_Strukturbaum.Nodes(0).Nodes(9).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(9).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-90") ' Index = 10
        tv_Strukturbaum.Nodes(0).Nodes(10).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(10).SelectedImageIndex = 1

        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-91") ' Index = 11
        tv_Strukturbaum.Nodes(0).Nodes(11).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(11).SelectedImageIndex = 1

        ' The last of the 13 type nodes, mbc-80 to mbc-92, so the highest type index the tree can
        ' produce is 13.
        tv_Strukturbaum.Nodes(0).Nodes.Add("mbc-92") ' Index = 12
        tv_Strukturbaum.Nodes(0).Nodes(12).ImageIndex = 1
        tv_Strukturbaum.Nodes(0).Nodes(12).SelectedImageIndex = 1
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.4.22 procedure Strukturbaum_AfterSelected
    '
    '------------------------------------------------------------------------------
    Private Sub Strukturbaum_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv_Strukturbaum.AfterSelect
        '
        ' Header: FENVEZO
        '
        If e.Node.Text = "FENVEZO" Then
            ' Index 0 makes Register_Modul_Bilder_Show hide every status picture.
            Register_Modul_Bilder_Show(0)
        End If
        '
        ' Header: mbc-xx
        '
        If Microsoft.VisualBasic.Left(e.Node.Text, 4) = "mbc-" Then
            ' A type node also reaches the Else branch below, because its parent is "FENVEZO". That
            ' branch sets AktNr to 0.
            Register_Modul_Bilder_Show(Strukturbaum_GetTypIndex(e.Node.Text))
            ' Called with False here. For modules, the status decides below whether it is called
            ' again with True.
            Register_Modul_Werte_Show(False)

            COMRefreshStop()
        End If
        '
        ' normale module
        '
        If e.Node.Parent IsNot Nothing Then
            ' A node whose parent starts with "mbc-" is a module, and its position + 1 is its
            ' ModulGlobal row.
            If Microsoft.VisualBasic.Left(e.Node.Parent.Text, 4) = "mbc-" Then
                ' Stores the node in the form-level SelNode, which is separate from the local
                ' SelNode in Strukturbaum_NodeMouseClick.
                SelNode = tv_Strukturbaum.SelectedNode

                COMRefreshStop()

                ' AktTyp and AktNr are the shared selection that AfterLabelEdit and both grid
                ' search loops depend on.
                AktTyp = Strukturbaum_GetTypIndex(e.Node.Parent.Text)
                AktNr = e.Node.Index + 1
                Register_Modul_Bilder_Show(AktTyp)
                Register_Modul_Werte_Show(False)
                '
                Select Case ModulGlobal(AktTyp, AktNr).ModulStatus
                    Case 4
                        Register_Modul_Werte_Show(True)
                        btn_ControlLoeschen.Enabled = True
                    Case 3
                        ' The refresh runs from MBC_ALLG_START to the ModulIOEnde of the type
                        ' record, so each type sets its own end of the range.
                        COMRefreshStart(MBC_ALLG_START, ModulGlobal(AktTyp, 0).ModulIOEnde)
                    Case 2
                        Register_Modul_Werte_Show(True)
                        Register_Modul_Edit_Enable(True)
                    Case Else
                End Select
            Else
                ' The parent is "FENVEZO", so this node is a type node and no single module is
                ' selected.
                AktTyp = Strukturbaum_GetTypIndex(e.Node.Text)
                AktNr = 0
                Register_Modul_Bilder_Show(AktTyp)
                Register_Modul_Werte_Show(False)
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------
    '
    ' 3.1.6a Strukturbaum_GetTypIndex
    '
    ' This procedure gets "mbc-80" as parameter
    ' the returnvalue will be 1
    '
    '------------------------------------------------------------------------------
    Public Function Strukturbaum_GetTypIndex(ByVal Typ As String) As Integer
        Dim Ret As Integer

        ' Only the last two characters count, so "mbc-80" gives 80 - 79 = 1 and "mbc-92" gives 92
        ' - 79 = 13. "FENVEZO" ends in "AN", which Val reads as 0, so the result is -79 and the
        ' function returns 0.
        Ret = Val(Microsoft.VisualBasic.Right(Typ, 2))
        Ret = Ret - 79
        ' Any result of 0 or below is returned as 0, including "mbc-79" and text whose last two
        ' characters are not digits. Register_Modul_Bilder_Show treats 0 as "hide everything".
        If Ret > 0 Then
            Return Ret
        Else
            Return 0
        End If
    End Function
End Class
