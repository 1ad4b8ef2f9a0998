Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports AxMSFlexGridLib.AxMSFlexGrid
Imports System.Drawing.Color
Partial Friend Class frmCashup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the screen from gDeclaration: coin entries first, then note entries, each in list
    ''' order. Index 0 of every control array is the design-time row and is reused; rows 1 and up
    ''' are loaded. Row n sits at row 0's Top plus n times (row height + 1 pixel). With row 0 at 100
    ''' px and 20 px high, row 3 lands at 163 px. Each later block is placed relative to the one
    ''' above it, so the steps must stay in this order.
    ''' </summary>
    Private Sub frmCashup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim coinCount As Short
        Dim gObj As floatItem

        flag = True
        loading = True

        'remove extra (dynamic) coin listings
        For coinCount = 1 To txtTillCoin.UBound
            ' Drops the txtTillCoin entries above index 0 so the coin loop can Load from index 1
            ' again.
            txtTillCoin.Unload(coinCount)
        Next coinCount

        'UGLY HERE! MUST BE BUILT IN BORING AS TO DO COINS NOTES ALTERNATELY *********
        'BUILD THE COIN NAMES, NO, VALUES,  ETC   FOR TILL RECORDS

        'insert coin names, noVSamounts, tots
        coinCount = 0
        For Each gObj In gDeclaration
            ' Only coin entries are laid out here. coinCount counts them and doubles as the
            ' control index. Tag keeps the unit on the name label and the pack on the pack label,
            ' beside the text shown.
            If gObj.coin Then
                ' Index 0 already exists, so only the later rows are loaded, placed and made
                ' visible.
                If coinCount <> 0 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName(coinCount). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblCoinName.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName()._Top. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblCoinName(coinCount).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblCoinName(0).Top) + (VB6.PixelsToTwipsY(lblCoinName(0).Height) + (1 * VB6.TwipsPerPixelY)) * coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtTillCoin. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtTillCoin.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawCoin. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtDrawCoin.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblTillCoin. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblTillCoin.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawCoin. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawCoin.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoCoin. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNoCoin.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblCoinName(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtTillCoin(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtDrawCoin(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblTillCoin(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawCoin(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNoCoin(coinCount).Visible = True
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object txtTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtTillCoin(coinCount).Top = lblCoinName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtDrawCoin(coinCount).Top = lblCoinName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblTillCoin(coinCount).Top = lblCoinName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawCoin(coinCount).Top = lblCoinName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoCoin(coinCount).Top = lblCoinName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblCoinName(coinCount).Text = gObj.name & " :"
                'UPGRADE_WARNING: Couldn't resolve default property of object lblCoinName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblCoinName(coinCount).Tag = gObj.unit
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoCoin(coinCount).Text = "x" & gObj.pack
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoCoin(coinCount).Tag = gObj.pack

                'increment
                coinCount = coinCount + 1
            End If

        Next gObj

        ' Float starts at 0.00, so the first calculation gives net cash equal to gross cash. The
        ' totals line below is hung under row coinCount - 1, the last coin row, which needs at
        ' least one coin entry.
        lblFloat.Text = FormatNumber(0, 2)


        'position the lable seperating total line
        'UPGRADE_WARNING: Couldn't resolve default property of object txtTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTextCoinsTotal.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(txtTillCoin(coinCount - 1).Top) + VB6.PixelsToTwipsY(txtTillCoin(coinCount - 1).Height) + (2 * VB6.TwipsPerPixelY))
        lblTextCoinsTotal.Left = lblCoinName(0).Left
        lblTextCoinsTotal.Width = lblCoinName(0).Width

        lblTillCoinsTotal.Top = lblTextCoinsTotal.Top
        ' Each total spans from its text box column to the right edge of the matching total
        ' column. With txtTillCoin(0) at 200 and lblTillCoin(0) at 260 and 80 wide, the width is
        ' 140.
        lblTillCoinsTotal.Left = txtTillCoin(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTillCoinsTotal.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblTillCoin(0).Left) + VB6.PixelsToTwipsX(lblTillCoin(0).Width) - VB6.PixelsToTwipsX(lblTillCoinsTotal.Left))

        lblDrawCoinsTotal.Top = lblTextCoinsTotal.Top
        lblDrawCoinsTotal.Left = txtDrawCoin(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawCoinsTotal.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblDrawCoin(0).Left) + VB6.PixelsToTwipsX(lblDrawCoin(0).Width) - VB6.PixelsToTwipsX(lblDrawCoinsTotal.Left))

        '************************************************************************
        'FINISHED COIN RECS NOW DO THE NOTES >??? NOTES NAMES, VALUES, TOTALS???

        'position the names of note parsed into correct row
        'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblNoteName(0).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblTextCoinsTotal.Top) + VB6.PixelsToTwipsY(lblTextCoinsTotal.Height) + (2 * VB6.TwipsPerPixelY))
        'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblNoteName(0).Left = lblCoinName(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtTillNote(0).Left = txtTillCoin(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtDrawNote(0).Left = txtDrawCoin(0).Left

        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTillNote(0).Left = lblTillCoin(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNote(0).Left = lblDrawCoin(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNoNote(0).Left = lblDrawNoCoin(0).Left

        'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtTillNote(0).Top = lblNoteName(0).Top
        'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtDrawNote(0).Top = lblNoteName(0).Top
        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTillNote(0).Top = lblNoteName(0).Top
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNote(0).Top = lblNoteName(0).Top
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNoNote(0).Top = lblNoteName(0).Top

        'remove any extra note names, unload dynamic lables both till & draw
        For coinCount = 1 To txtTillNote.UBound
            txtTillNote.Unload(coinCount)
        Next coinCount

        ' Note arrays have their own index-0 row, so the counter restarts at 0.
        coinCount = CShort(0)
        For Each gObj In gDeclaration
            ' Notes are the entries that aren't coins. They are laid out the same way, starting
            ' under the coin totals line.
            If Not gObj.coin Then

                'DONT REPEAT FIRST DECLARATION
                If coinCount <> 0 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(coinCount). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblNoteName.Load(coinCount)

                    'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName()._Top. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblNoteName(coinCount).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblNoteName(0).Top) + (VB6.PixelsToTwipsY(lblNoteName(0).Height) + (1 * VB6.TwipsPerPixelY)) * coinCount)

                    'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtTillNote.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtDrawNote.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblTillNote.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNote.Load(coinCount)
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNoNote.Load(coinCount)

                    'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblNoteName(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtTillNote(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtDrawNote(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblTillNote(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNote(coinCount).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    lblDrawNoNote(coinCount).Visible = True
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtTillNote(coinCount).Top = lblNoteName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtDrawNote(coinCount).Top = lblNoteName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblTillNote(coinCount).Top = lblNoteName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNote(coinCount).Top = lblNoteName(coinCount).Top
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoNote(coinCount).Top = lblNoteName(coinCount).Top

                'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblNoteName(coinCount).Text = gObj.name & " :"
                'UPGRADE_WARNING: Couldn't resolve default property of object lblNoteName(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblNoteName(coinCount).Tag = gObj.unit
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoNote(coinCount).Text = "x" & gObj.pack
                'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNoNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblDrawNoNote(coinCount).Tag = gObj.pack

                ' After the loop this holds the number of notes. The totals line below is placed
                ' under row coinCount - 1, which needs at least one note entry.
                coinCount = coinCount + 1
                'next declaration
            End If

        Next gObj

        'position the lable seperating total line
        'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(coinCount - 1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTextNotesTotal.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(txtTillNote(coinCount - 1).Top) + VB6.PixelsToTwipsY(txtTillNote(coinCount - 1).Height) + (2 * VB6.TwipsPerPixelY))
        lblTextNotesTotal.Left = lblNoteName(0).Left
        lblTextNotesTotal.Width = lblNoteName(0).Width

        'setup the total till & draw blocks
        lblTillNotesTotal.Top = lblTextNotesTotal.Top
        'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTillNotesTotal.Left = txtTillNote(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblTillNotesTotal.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblTillNote(0).Left) + VB6.PixelsToTwipsX(lblTillNote(0).Width) - VB6.PixelsToTwipsX(lblTillNotesTotal.Left))

        lblDrawNotesTotal.Top = lblTextNotesTotal.Top
        'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNotesTotal.Left = txtDrawNote(0).Left
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblDrawNotesTotal.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblDrawNote(0).Left) + VB6.PixelsToTwipsX(lblDrawNote(0).Width) - VB6.PixelsToTwipsX(lblDrawNotesTotal.Left))

        'wrap a line around the total till & draw boxes
        lblTill.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblDrawNotesTotal.Top) + VB6.PixelsToTwipsY(lblDrawNotesTotal.Height) + (2 * VB6.TwipsPerPixelY) - VB6.PixelsToTwipsY(lblTill.Top))
        ' The frame is pushed out by 2 and widened by 4, leaving the same margin either side of
        ' the totals column.
        lblTill.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblTillNotesTotal.Left) - (2 * VB6.TwipsPerPixelY))
        lblTill.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblTillNotesTotal.Width) + (4 * VB6.TwipsPerPixelY))

        ' Height is measured from lblTill.Top, the same top the till frame uses.
        lblDraw.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblDrawNotesTotal.Top) + VB6.PixelsToTwipsY(lblDrawNotesTotal.Height) + (2 * VB6.TwipsPerPixelY) - VB6.PixelsToTwipsY(lblTill.Top))
        lblDraw.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblDrawNotesTotal.Left) - (2 * VB6.TwipsPerPixelY))
        lblDraw.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblDrawNotesTotal.Width) + (4 * VB6.TwipsPerPixelY))

        ' Sent behind so the frames do not cover the boxes and totals drawn inside them.
        lblTill.SendToBack()
        lblDraw.SendToBack()

        'place the things & total of things declaration
        lblGrossCashName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblTextNotesTotal.Top) + VB6.PixelsToTwipsY(lblTextNotesTotal.Height) + (4 * VB6.TwipsPerPixelY))
        ' Gross, float and net stack below the notes total, 4 and then 2 pixels apart. Captions
        ' take the till column and values take the drawer column.
        lblGrossCashName.Left = lblTillNotesTotal.Left
        lblGrossCashName.Width = lblTillNotesTotal.Width
        '
        lblGrossCash.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblTextNotesTotal.Top) + VB6.PixelsToTwipsY(lblTextNotesTotal.Height) + (4 * VB6.TwipsPerPixelY))
        lblGrossCash.Left = lblDrawNotesTotal.Left
        lblGrossCash.Width = lblDrawNotesTotal.Width
        '
        lblFloatName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblGrossCash.Top) + VB6.PixelsToTwipsY(lblGrossCash.Height) + (2 * VB6.TwipsPerPixelY))
        lblFloatName.Left = lblGrossCashName.Left
        lblFloatName.Width = lblGrossCashName.Width
        '
        lblFloat.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblGrossCash.Top) + VB6.PixelsToTwipsY(lblGrossCash.Height) + (2 * VB6.TwipsPerPixelY))
        lblFloat.Left = lblGrossCash.Left
        lblFloat.Width = lblGrossCash.Width
        '
        lblNetCashName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblFloat.Top) + VB6.PixelsToTwipsY(lblFloat.Height) + (2 * VB6.TwipsPerPixelY))
        lblNetCashName.Left = lblFloatName.Left
        lblNetCashName.Width = lblFloatName.Width
        '
        lblNetCash.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblFloat.Top) + VB6.PixelsToTwipsY(lblFloat.Height) + (2 * VB6.TwipsPerPixelY))
        lblNetCash.Left = lblFloat.Left
        lblNetCash.Width = lblFloat.Width

        ' picCash ends 10 pixels under net cash. Every picContainer copies this height, so all
        ' panels line up.
        picCash.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblNetCash.Top) + VB6.PixelsToTwipsY(lblNetCash.Height) + (10 * VB6.TwipsPerPixelY))

        'TAB ORDER
        i = 0
        'UPGRADE_WARNING: Lower bound of collection txtTillCoin has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = txtTillCoin.LBound To txtTillCoin.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object txtTillCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            txtTillCoin(coinCount).TabIndex = i
            ' i runs on across all four loops. Tab order therefore goes down the till coins and
            ' notes, then the drawer coins and notes. Enter and the arrow keys send Tab, so they
            ' follow this order too.
            i = i + 1
        Next
        'UPGRADE_WARNING: Lower bound of collection txtTillNote has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = txtTillNote.LBound To txtTillNote.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object txtTillNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            txtTillNote(coinCount).TabIndex = i
            i = i + 1
        Next
        'UPGRADE_WARNING: Lower bound of collection txtDrawCoin has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = txtDrawCoin.LBound To txtDrawCoin.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawCoin(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            txtDrawCoin(coinCount).TabIndex = i
            i = i + 1
        Next
        'UPGRADE_WARNING: Lower bound of collection txtDrawNote has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = txtDrawNote.LBound To txtDrawNote.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object txtDrawNote(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            txtDrawNote(coinCount).TabIndex = i
            i = i + 1
        Next

        'calculate the whole fucking set of numbers
        cashCalculate()

        '
        'UPGRADE_WARNING: Lower bound of collection gridEdit has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = gridEdit.LBound To gridEdit.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object gridEdit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            With gridEdit(coinCount)
                .Row = 0
                .Col = 0
                .Text = "Ln"
                .set_ColWidth(0, 400)
                .CellAlignment = 7
                .CellFontBold = True
                '
                .Col = 1
                .Text = "Amount"
                ' Column 0 is 400 twips. Column 1 takes the rest less 400 and another 280 twips,
                ' so a 3000-twip grid gives 2320. Alignment 7 right-aligns the headers.
                .set_ColWidth(1, VB6.PixelsToTwipsX(.Width) - 400 - 280)
                .CellAlignment = 7
                .CellFontBold = True
                '
                .Row = 1
                .Col = 0
                .Text = "1"
                .Col = 1
                .Text = "0.00"
                .Row = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object picContainer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'CHANGE HEIGHT OF CONTAIN GRID, LABEL, ETC  *** ITS PRETTY
                picContainer(coinCount).Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(picCash.Height))
                'UPGRADE_WARNING: Couldn't resolve default property of object lblGridTotal(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lblGridTotal(coinCount).Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(picContainer(coinCount).Height) - VB6.PixelsToTwipsY(lblGridTotal(coinCount).Height) - (10 * VB6.TwipsPerPixelY))
                ' The grid stops 2 pixels above lblGridTotal, which itself sits 10 pixels above
                ' the panel's bottom.
                .Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(lblGridTotal(coinCount).Top) - VB6.PixelsToTwipsY(.Top) - (2 * VB6.TwipsPerPixelY))
            End With
        Next coinCount

        ' The cell handlers return at once while loading is True, so the Row and Col moves above
        ' only write headers and the seed row. Clearing it before each grid moves to row 1 lets
        ' any EnterCell raised by that move fill the edit box from row 1. The form is not visible
        ' yet, so the boxes are hidden again straight after.
        loading = False

        '
        'UPGRADE_WARNING: Lower bound of collection gridEdit has changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0EA93815-AA31-4372-9BCC-7C646C138D2B"'
        For coinCount = gridEdit.LBound To gridEdit.UBound
            'UPGRADE_WARNING: Couldn't resolve default property of object gridEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gridEdit(coinCount).Row = 1
            'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            txtEdit(coinCount).Visible = False
        Next coinCount

        'UPGRADE_WARNING: Couldn't resolve default property of object picContainer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(picContainer(0).Top) + VB6.PixelsToTwipsY(picContainer(0).Height) + 750)
        ' Height leaves 750 twips below the panels and Top is fixed at 1500 twips. DoEvents lets
        ' the new layout paint before Load returns.
        Me.Top = VB6.TwipsToPixelsY(1500)
        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Gross cash is the sum of the four total labels. Net cash is gross plus the float, so a float
    ''' that is to be taken off must be held as a negative amount. Example: till coins 12.50, drawer
    ''' coins 3.00, till notes 200.00 and drawer notes 50.00 give a gross of 265.50; a float of
    ''' -100.00 then gives a net of 165.50.
    ''' </summary>
    Private Sub cashCalculate()

        Dim dblTotalCash As Decimal

        ' With Resume Next, a total label that CDec can't read skips the whole sum. dblTotalCash
        ' then stays at 0, so gross shows 0.00.
        On Error Resume Next

        'init

        'SQUEEZ IN COINS AND NOTES INTO GROSS


        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillCoinsTotal.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawCoinsTotal.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object lblTillNotesTotal.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object lblDrawNotesTotal.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        dblTotalCash = CDec(lblTillCoinsTotal.Text) + CDec(lblDrawCoinsTotal.Text) + CDec(lblTillNotesTotal.Text) + CDec(lblDrawNotesTotal.Text)

        lblGrossCash.Text = FormatNumber(dblTotalCash, 2)

        ' Net is worked from the formatted text, so both terms are already rounded to 2 decimals.
        ' FormatNumber adds grouping, as in "1,234.50", and CDec reads it back under the same
        ' culture.
        lblNetCash.Text = FormatNumber(CDec(lblGrossCash.Text) + CDec(lblFloat.Text), 2)
        ' A negative net shows in red; zero and above go back to black.
        If CDec(lblNetCash.Text) < 0 Then
            lblNetCash.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Else
            lblNetCash.ForeColor = Black
        End If

    End Sub

    Private Sub doGotFocus(ByRef lControl As Object)


    End Sub

    ''' <summary>
    ''' Filters typed characters. Backspace and Esc pass. Enter is swallowed and becomes Tab. Any
    ''' other character is dropped unless IsNumeric accepts it on its own, as it does a digit.
    ''' Keys.Back and Keys.Enter equal the character codes 8 and 13, which is why they match
    ''' KeyAscii.
    ''' </summary>
    Private Sub doKeyPress(ByRef KeyAscii As Short)

        'removes most keys
        'allows only leave with esc key
        '
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Back
                '
            Case System.Windows.Forms.Keys.Enter
                KeyAscii = 0
                System.Windows.Forms.SendKeys.Send(vbTab)

            Case 27 'esc
            Case Else
                If Not IsNumeric(Chr(KeyAscii)) Then KeyAscii = 0

        End Select

    End Sub

    ''' <summary>
    ''' Resume Next lets both steps run even if one raises, as when the connection is already
    ''' closed.
    ''' </summary>
    Private Sub frmCashup_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        On Error Resume Next
        gDeclaration = Nothing
        cn.Close()

    End Sub

    ''' <summary>
    ''' Lays txtEdit over the cell being entered. CellLeft and CellTop are in twips relative to the
    ''' grid, so the grid's own Left and Top are added first. The cell is shown as whole cents with
    ''' no decimals or grouping, so "12.50" becomes "1250". That starting text is kept in Tag. The
    ''' header row is never edited.
    ''' </summary>
    Private Sub gridEdit_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridEdit.EnterCell

        Dim Index As Short = gridEdit.GetIndex(eventSender)

        If loading Then Exit Sub

        With gridEdit(Index)
            If .Row <> 0 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object .Top. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtEdit(Index).SetBounds(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(CDbl(.Left)) + .CellLeft), VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(.Top)) + .CellTop), VB6.TwipsToPixelsX(CDbl(.CellWidth)), VB6.TwipsToPixelsY(CDbl(.CellHeight)))
                'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object FormatNumber(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtEdit(Index).Text = FormatNumber(CDbl(.Text) * 100, 0, TriState.False, TriState.False, TriState.False)
                'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit().Tag. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtEdit(Index).Tag = txtEdit(Index).Text
                ' Focus is only given once the form is showing. During Load the box is filled but
                ' stays hidden.
                If Me.Visible Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtEdit(Index).Visible = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object txtEdit(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtEdit(Index).Focus()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows only the edit box of the grid being entered and hides the other two; only indexes 0 to
    ''' 2 are handled. Grid 0 is also disabled here, and any grid is disabled when its box takes
    ''' focus in txtEdit_Enter. flag is cleared whichever grid is entered.
    ''' </summary>
    Private Sub gridEdit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridEdit.Enter

        Dim Index As Short = gridEdit.GetIndex(eventSender)


        Select Case Index
            Case 0
                _txtEdit_0.Visible = True
                _txtEdit_0.Focus()
                _txtEdit_1.Visible = False
                _txtEdit_2.Visible = False
                gridEdit(Index).Enabled = False
            Case 1
                _txtEdit_1.Visible = True
                _txtEdit_1.Focus()
                _txtEdit_0.Visible = False
                _txtEdit_2.Visible = False
            Case 2
                _txtEdit_2.Visible = True
                _txtEdit_2.Focus()
                _txtEdit_0.Visible = False
                _txtEdit_1.Visible = False
        End Select

        flag = False

    End Sub

    Private Sub gridEdit_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridEdit.LeaveCell

        Dim Index As Short = gridEdit.GetIndex(eventSender)
        Dim dblAmount As Decimal

        If loading Then Exit Sub

        With gridEdit(Index)
            ' The header row and the line-number column are left alone; only amount cells are
            ' rewritten.
            If .Row <> 0 Then
                If .Col <> 0 Then
                    If txtEdit(Index).Text <> "" Then
                        If txtEdit(Index).Text <> "-" Then
                            ' The edit box holds whole cents, so dividing by 100 gives the amount:
                            ' "1250" becomes 12.50. A lone "-" leaves dblAmount at its starting 0,
                            ' so the cell reads 0.00, the same as an empty box.
                            dblAmount = CDbl(txtEdit(Index).Text) / 100
                        End If
                    Else
                        dblAmount = CDec(0)
                    End If
                    .Text = FormatNumber(dblAmount, 2)
                End If
            End If
        End With


    End Sub

    ''' <summary>
    ''' Up and Down become Shift+Tab and Tab, moving to the previous or next box in TabIndex order.
    ''' </summary>
    Private Sub txtDrawCoin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDrawCoin.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtDrawCoin.GetIndex(eventSender)

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send("+" & vbTab)
            Case System.Windows.Forms.Keys.Down
                KeyCode = 0
                'tab
                System.Windows.Forms.SendKeys.Send(vbTab)
        End Select

    End Sub

    ''' <summary>
    ''' Same arrow handling as the drawer coin boxes.
    ''' </summary>
    Private Sub txtDrawNote_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDrawNote.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtDrawNote.GetIndex(eventSender)

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send("+" & vbTab)
            Case System.Windows.Forms.Keys.Down
                KeyCode = 0
                'tab
                System.Windows.Forms.SendKeys.Send(vbTab)
        End Select

    End Sub

    ''' <summary>
    ''' Selecting from 0 with a length of 999 highlights the whole value, so typing replaces it. The
    ''' grid stays disabled while its box has focus.
    ''' </summary>
    Private Sub txtEdit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEdit.Enter

        Dim Index As Short = txtEdit.GetIndex(eventSender)

        txtEdit(Index).SelectionStart = 0
        txtEdit(Index).SelectionLength = 999
        gridEdit(Index).Enabled = False

    End Sub



    ''' <summary>
    ''' Up never goes to row 0, the header, so at row 1 Up leaves the row as it is. Down stops at
    ''' the last row. When the row change raises LeaveCell and EnterCell, the typed cents are stored
    ''' in the old row and the new row is loaded into the box. txtEdit_Enter is then called again to
    ''' reselect the whole value.
    ''' </summary>
    Private Sub txtEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtEdit.GetIndex(eventSender)

        With gridEdit(Index)
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Up
                    Application.DoEvents()
                    If .Row - 1 <> 0 Then .Row = .Row - 1
                    KeyCode = 0
                    Application.DoEvents()
                    CalculateGrid(Index)
                    txtEdit_Enter(txtEdit.Item(Index), New System.EventArgs())
                Case System.Windows.Forms.Keys.Down
                    Application.DoEvents()
                    If .Row < .Rows - 1 Then .Row = .Row + 1
                    KeyCode = 0
                    Application.DoEvents()
                    CalculateGrid(Index)
                    txtEdit_Enter(txtEdit.Item(Index), New System.EventArgs())
            End Select
        End With

    End Sub


End Class
