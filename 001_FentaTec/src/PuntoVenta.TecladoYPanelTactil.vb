' Handles the keyboard and touch-panel events of the point-of-sale form. It restores the
' sale-entry controls after mixed-payment entry is abandoned, runs customer lookup and quantity
' entry when Enter is pressed, and drives a grid of 24 touch tiles. Label5 holds the grid mode:
' "0" shows categories, and "1" shows articles, where a tile either drills into a set through
' INFOQUERY and getarticulos or adds an article through INFOQUERYART and agregaprodTOUCHtipo.
' newnumcat and LASTnumCAT hold the paging offset, stepped back by 24 at a time. Most handlers end
' by enabling TimerCOD, whose single tick moves focus back to TextBox2, or to PVAdmin's list while
' that form is visible.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dictionary
Partial Public Class PuntoVenta
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets mixed-payment entry. It re-enables Panel9, clears all thirteen boxes on PagosMIXPV so
    ''' the next payment starts blank, and turns the sale controls back on. TimerCOD then returns
    ''' focus. Button24 and Escape in TextBox7_KeyDown repeat exactly these steps, so a payment box
    ''' added to PagosMIXPV has to be cleared in all three places.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Panel9.Enabled = True
        PagosMIXPV.TextBox1.Clear()
        PagosMIXPV.TextBox6.Clear()
        PagosMIXPV.TextBox7.Clear()
        PagosMIXPV.TextBox5.Clear()
        PagosMIXPV.TextBox14.Clear()
        PagosMIXPV.TextBox13.Clear()
        PagosMIXPV.TextBox12.Clear()
        PagosMIXPV.TextBox3.Clear()
        PagosMIXPV.TextBox4.Clear()
        PagosMIXPV.TextBox9.Clear()
        PagosMIXPV.TextBox11.Clear()
        PagosMIXPV.TextBox10.Clear()
        PagosMIXPV.TextBox8.Clear()
        TextBox1.Enabled = True
        Button22.Enabled = True
        ListView4.Enabled = True
        TimerCOD.Enabled = True

    End Sub

    ''' <summary>
    ''' Same reset as Button23_Click, step for step.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Panel9.Enabled = True
        PagosMIXPV.TextBox1.Clear()
        PagosMIXPV.TextBox6.Clear()
        PagosMIXPV.TextBox7.Clear()
        PagosMIXPV.TextBox5.Clear()
        PagosMIXPV.TextBox14.Clear()
        PagosMIXPV.TextBox13.Clear()
        PagosMIXPV.TextBox12.Clear()
        PagosMIXPV.TextBox3.Clear()
        PagosMIXPV.TextBox4.Clear()
        PagosMIXPV.TextBox9.Clear()
        PagosMIXPV.TextBox11.Clear()
        PagosMIXPV.TextBox10.Clear()
        PagosMIXPV.TextBox8.Clear()
        TextBox1.Enabled = True
        Button22.Enabled = True
        ListView4.Enabled = True
        TimerCOD.Enabled = True

    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
 
    ''' <summary>
    ''' Only re-enables Panel9. Unlike the other cancel paths, it leaves the PagosMIXPV boxes and
    ''' the sale controls as they are.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel9.Enabled = True
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Escape performs the full payment reset also done by Button23_Click.
        If e.KeyCode = Keys.Escape Then
            Panel9.Enabled = True
            PagosMIXPV.TextBox1.Clear()
            PagosMIXPV.TextBox6.Clear()
            PagosMIXPV.TextBox7.Clear()
            PagosMIXPV.TextBox5.Clear()
            PagosMIXPV.TextBox14.Clear()
            PagosMIXPV.TextBox13.Clear()
            PagosMIXPV.TextBox12.Clear()
            PagosMIXPV.TextBox3.Clear()
            PagosMIXPV.TextBox4.Clear()
            PagosMIXPV.TextBox9.Clear()
            PagosMIXPV.TextBox11.Clear()
            PagosMIXPV.TextBox10.Clear()
            PagosMIXPV.TextBox8.Clear()
            TextBox1.Enabled = True
            Button22.Enabled = True
            ListView4.Enabled = True
            TimerCOD.Enabled = True

        End If
        ' F1 copies Label14's text unchanged into the first payment box and puts the cursor there,
        ' so the operator can accept or edit it.
        If e.KeyCode = Keys.F1 Then
            PagosMIXPV.TextBox1.Text = Label14.Text
            PagosMIXPV.TextBox1.Focus()
        End If


    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

      

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Dispose closes this form and releases its controls. Unlike Button11, it asks for no
    ''' confirmation and does not make MainMenu visible again.
    ''' </summary>
    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Dispose()

    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
     
    End Sub
  
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        Dim codigo As Int16

        ' Asc gives the character code of the typed key. Code 13 is the carriage return sent by
        ' Enter, so every other key is typed into the box normally.
        codigo = Asc(e.KeyChar)

        ' Only Enter triggers the lookup. An empty box returns early, so buscacli never runs
        ' without text to search for.
        If codigo = 13 Then
            If TextBox1.Text = "" Then
                Exit Sub
            End If

            Call buscacli()

        End If

    End Sub
  
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    ''' <summary>
    ''' Same Enter filter as TextBox1. The quantity or code typed in TextBox5 is handed to
    ''' prodcantlist only when Enter is pressed on non-empty text.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        Dim codigo As Int16
        codigo = Asc(e.KeyChar)
        If codigo = 13 Then
            If TextBox5.Text = "" Then
                Exit Sub
            End If
            Call prodcantlist()
        End If

    End Sub
    
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
  
        ' Each selection change in ComboBox1 reruns catselePV with no guard, including changes
        ' made from code.
        Call catselePV()
     
    End Sub
  
    ''' <summary>
    ''' Wired to Button1, not Button14. It shows agregasaldomone and disables this whole form, which
    ''' stays disabled until other code sets Enabled back to True.
    ''' </summary>
    Private Sub Button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        agregasaldomone.Show()
        Me.Enabled = False
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
  
    Private Sub TimerCOD_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCOD.Tick

        ' Disabling first makes the timer one-shot. Each Enable call elsewhere yields one focus
        ' move that runs after the current handler returns, instead of a repeating focus grab.
        TimerCOD.Enabled = False

        ' While PVAdmin is on screen, its ListView1 takes focus. Otherwise focus returns to
        ' TextBox2 for the next entry.
        If PVAdmin.Visible = True Then
            PVAdmin.ListView1.Focus()
        Else
            TextBox2.Focus()
        End If

    End Sub
   
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click

        ''folio pedidos y aparatdos
        ApartadosMenu.Show()

    End Sub
   
    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click

        Dim result As Integer
        result = MsgBox("Estas seguro de cerrar el punto de venta?.", MsgBoxStyle.OkCancel)

        ' MsgBox returns 1 for OK. Cancel returns a different value, so the point of sale stays
        ' open. The form is disposed before MainMenu is shown again.
        If result = 1 Then
            Me.Dispose()
            MainMenu.Visible = True
        End If

    End Sub
   
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click

        ' Toggles Panel2. Both branches rebuild the sale list in the same order: acomodalista,
        ' calcularventa, calcularneto, ventaestruclista, ventalista. Label17 reads "Touch ON" when
        ' Panel2 becomes hidden and "Touch OFF" when it becomes visible.
        If Panel2.Visible = True Then
            Panel2.Visible = False
            acomodalista()
            calcularventa()
            calcularneto()
            ventaestruclista()
            ventalista()
            Label17.Text = "F-4 Touch ON"

            ' Reselects and highlights row cursorsit after the rebuild. If the list is empty or
            ' cursorsit is past its end, Items(cursorsit) throws. The Catch then skips the
            ' remaining steps silently, leaving TextBox3 and TextBox4 unchanged.
            Try
                ListView4.Items(cursorsit).Selected = True
                ListView4.FocusedItem = ListView4.Items(cursorsit)
                ListView4.Focus()
                ListView4.Items(cursorsit).BackColor = Color.DarkOrange

                ' Columns 0 and 2 of the focused row are copied into TextBox3 and TextBox4, so
                ' those boxes mirror the highlighted line.
                TextBox3.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems(0).Text
                TextBox4.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems(2).Text

            Catch ex As Exception

            End Try

        Else

            Panel2.Visible = True
            acomodalista()
            calcularventa()
            calcularneto()
            ventaestruclista()
            ventalista()
            Label17.Text = "F-4 Touch OFF"

            Try
                ListView4.Items(cursorsit).Selected = True
                ListView4.FocusedItem = ListView4.Items(cursorsit)
                ListView4.Focus()
                ListView4.Items(cursorsit).BackColor = Color.DarkOrange

                TextBox3.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems(0).Text
                TextBox4.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems(2).Text

            Catch ex As Exception

            End Try

            ' Showing Panel2 always restarts the grid in category mode at offset 0 before
            ' getcategory loads it.
            Label5.Text = "0"
            LASTnumCAT = 0
            newnumcat = 0

            getcategory()

        End If

        ' Runs after either branch, so focus returns once the list has been refocused.
        TimerCOD.Enabled = True

    End Sub

    ''' <summary>
    ''' Moves the grid back one page of 24, clamping at 0. For example, newnumcat 30 becomes 6, and
    ''' 20 becomes -4, clamped to 0. The two branches differ only in reloading categories (Label5
    ''' "0") or articles.
    ''' </summary>
    Private Sub TLEFT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TLEFT.Click
      
        If Label5.Text = "0" Then
            Dim CurrentANT As Integer
            CurrentANT = 0
            CurrentANT = newnumcat - 24

            If CurrentANT <= 0 Then
                CurrentANT = 0
            End If

            newnumcat = CurrentANT

            getcategory()

        Else
            Dim CurrentANT As Integer
            CurrentANT = 0
            CurrentANT = newnumcat - 24

            If CurrentANT <= 0 Then
                CurrentANT = 0
            End If

            newnumcat = CurrentANT

            getarticulos()

        End If
        TimerCOD.Enabled = True

    End Sub
  
    Private Sub TRIGHT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRIGHT.Click

        ' Moves forward by taking LASTnumCAT as the new start offset. No 24 is added here, so the
        ' page shown depends entirely on the value LASTnumCAT holds when the button is pressed.
        If Label5.Text = "0" Then

            newnumcat = LASTnumCAT

            getcategory()

        Else

            newnumcat = LASTnumCAT

            getarticulos()


        End If
        TimerCOD.Enabled = True

    End Sub

    Private Sub THOME_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles THOME.Click

        ' Blanks the images on all 24 tiles before reloading, so tiles that the category page does
        ' not fill show no leftover picture.
        T1.BackgroundImage = Nothing
        T2.BackgroundImage = Nothing
        T3.BackgroundImage = Nothing
        T4.BackgroundImage = Nothing
        T5.BackgroundImage = Nothing
        T6.BackgroundImage = Nothing
        T7.BackgroundImage = Nothing
        T8.BackgroundImage = Nothing
        T9.BackgroundImage = Nothing
        T10.BackgroundImage = Nothing
        T11.BackgroundImage = Nothing
        T12.BackgroundImage = Nothing
        T13.BackgroundImage = Nothing
        T14.BackgroundImage = Nothing
        T15.BackgroundImage = Nothing
        T16.BackgroundImage = Nothing
        T17.BackgroundImage = Nothing
        T18.BackgroundImage = Nothing
        T19.BackgroundImage = Nothing
        T20.BackgroundImage = Nothing
        T21.BackgroundImage = Nothing
        T22.BackgroundImage = Nothing
        T23.BackgroundImage = Nothing
        T24.BackgroundImage = Nothing
        ' Returns to category mode with both offsets at 0, the same state Button12 sets when it
        ' shows Panel2.
        Label5.Text = "0"
        newnumcat = 0
        LASTnumCAT = 0
        getcategory()

        TimerCOD.Enabled = True

    End Sub

    ''' <summary>
    ''' A tile click depends on the mode. In category mode it switches Label5 to "1", zeroes both
    ''' offsets so articles start at the first page, and loads the set named by INFO1. In article
    ''' mode it passes INFO1 to agregaprodTOUCHtipo to add that article. T2 through T24 repeat this
    ''' with their own INFO field.
    ''' </summary>
    Private Sub T1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T1.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            ' INFOQUERY stays set after this call, so later TLEFT and TRIGHT presses in article
            ' mode call getarticulos again for the same tile's set.
            INFOQUERY = INFO1
            getarticulos()
        Else
            ' Here Label5 is not "0", so the same tile now stands for an article. The grid mode
            ' and the offsets are left unchanged.
            INFOQUERYART = INFO1
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T2.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO2
            getarticulos()
        Else
            INFOQUERYART = INFO2
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T3.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO3
            getarticulos()
        Else
            INFOQUERYART = INFO3
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True



    End Sub

    Private Sub T4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T4.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO4
            getarticulos()
        Else
            INFOQUERYART = INFO4
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T5.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO5
            getarticulos()
        Else
            INFOQUERYART = INFO5
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T6.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO6
            getarticulos()
        Else
            INFOQUERYART = INFO6
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T7.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO7
            getarticulos()
        Else
            INFOQUERYART = INFO7
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T8.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO8
            getarticulos()
        Else
            INFOQUERYART = INFO8
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub
 
    Private Sub T9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T9.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO9
            getarticulos()
        Else
            INFOQUERYART = INFO9
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T10.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO10
            getarticulos()
        Else
            INFOQUERYART = INFO10
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T11.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO11
            getarticulos()
        Else
            INFOQUERYART = INFO11
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T12.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO12
            getarticulos()
        Else
            INFOQUERYART = INFO12
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T13.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO13
            getarticulos()
        Else
            INFOQUERYART = INFO13
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T14.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO14
            getarticulos()
        Else
            INFOQUERYART = INFO14
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T15.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO15
            getarticulos()
        Else
            INFOQUERYART = INFO15
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T16.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO16
            getarticulos()
        Else
            INFOQUERYART = INFO16
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T17.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO17
            getarticulos()
        Else
            INFOQUERYART = INFO17
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T18.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO18
            getarticulos()
        Else
            INFOQUERYART = INFO18
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T19.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO19
            getarticulos()
        Else
            INFOQUERYART = INFO19
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T20.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO20
            getarticulos()
        Else
            INFOQUERYART = INFO20
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T21.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO21
            getarticulos()
        Else
            INFOQUERYART = INFO21
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub T22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T22.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO22
            getarticulos()
        Else
            INFOQUERYART = INFO22
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True


    End Sub

    Private Sub T23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T23.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO23
            getarticulos()
        Else
            INFOQUERYART = INFO23
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    ''' <summary>
    ''' T24 is the last tile. The 24 tiles match the page step of 24 that TLEFT subtracts.
    ''' </summary>
    Private Sub T24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T24.Click

        If Label5.Text = "0" Then
            Label5.Text = "1"
            LASTnumCAT = 0
            newnumcat = 0
            INFOQUERY = INFO24
            getarticulos()
        Else
            INFOQUERYART = INFO24
            agregaprodTOUCHtipo()
        End If

        TimerCOD.Enabled = True

    End Sub

    Private Sub Button15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Click
      
        ' With no sale lines there is nothing to move through. cursorsit is reset to 0 so
        ' Button12's reselection starts at the first row once items exist, and focus is returned
        ' here because atraslista is skipped.
        If ListView4.Items.Count = 0 Then

            cursorsit = 0
            TimerCOD.Enabled = True
            Exit Sub
        End If

        atraslista()

    End Sub
    
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        ' Same empty-list guard as Button15_Click, before adelantelista moves through the list.
        If ListView4.Items.Count = 0 Then

            cursorsit = 0
            TimerCOD.Enabled = True
            Exit Sub
        End If

        adelantelista()

    End Sub

    Private Sub Button17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Opens PVAdmin, fills it through catlistPV, shows its Panel1 and focuses its TextBox1.
        ' While PVAdmin is visible, every TimerCOD tick sends focus to PVAdmin.ListView1 instead
        ' of TextBox2.
        PVAdmin.Show()
        catlistPV()
        PVAdmin.Panel1.Visible = True
        PVAdmin.TextBox1.Focus()
    End Sub
    
End Class
