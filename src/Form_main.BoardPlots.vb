' Turns hex status strings from the boards into on-screen state, runs the timer that passes queued
' network messages to the parser, keeps the config tree in step with the chosen expansion-board
' layout, and sends a switch command when the first output status label is clicked. The decoders
' cut fields out of their row string with 1-based Mid$ positions, widen each one with to_bin, and
' read channel k at position 8-k (or the pair starting at 16-2k-1), so channel 0 is read from the
' right-hand end. Shared state includes the ext0_vxod_cfg and ext_vxod_cfg captions used for input
' status, the board index used by the combo box, DataQueue drained by the timer, and connClient
' used by the click handler. The decoders swallow every exception, so a short or malformed string
' leaves the display partly updated and shows no message.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the sixteen fixed labels of the built-in board (ext-0) from row_board. Only channels
    ''' whose gate bit is 1 are touched; a channel with a 0 bit keeps whatever text and colour it
    ''' had before. The Label_input_* labels receive the "Выход" (output) texts, and the
    ''' Label_output_* labels receive the input status captions.
    ''' </summary>
    Private Sub plot_ext0_board(row_board As String)
        Try

            ' row2 and row3 are reused by both halves of the method, and each half reassigns them
            ' before reading.
            Dim row2 As String
            Dim row3 As String
            Dim k As Integer
            ' 1 запись только по двоичному коду, 2 - по 4 байтам, но тут нужен еще только 1 бит на выход. Итого: 7-8 байты и 12-11 байты (9 - резерв выходов, 10 - резерв входов)
            row2 = to_bin("&H" & Mid$(row_board, 11, 2), 8)
            row3 = to_bin("&H" & Mid$(row_board, 7, 2), 8)
            k = 0
            ' For k = 0 the test reads position 8, the last character, and each later block moves
            ' one character to the left. A 1 in the gate byte lets the second byte choose ВКЛ on
            ' light green or выкл on white.
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_1_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_1_state.BackColor = Color.LightGreen
                Else
                    Label_input_1_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_1_state.BackColor = Color.White
                End If
            End If

            k = 1
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_2_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_2_state.BackColor = Color.LightGreen
                Else
                    Label_input_2_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_2_state.BackColor = Color.White
                End If
            End If

            k = 2
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_3_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_3_state.BackColor = Color.LightGreen
                Else
                    Label_input_3_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_3_state.BackColor = Color.White
                End If
            End If

            k = 3
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_4_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_4_state.BackColor = Color.LightGreen
                Else
                    Label_input_4_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_4_state.BackColor = Color.White
                End If
            End If

            k = 4
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_5_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_5_state.BackColor = Color.LightGreen
                Else
                    Label_input_5_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_5_state.BackColor = Color.White
                End If
            End If

            k = 5
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_6_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_6_state.BackColor = Color.LightGreen
                Else
                    Label_input_6_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_6_state.BackColor = Color.White
                End If
            End If

            k = 6
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_7_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_7_state.BackColor = Color.LightGreen
                Else
                    Label_input_7_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_7_state.BackColor = Color.White
                End If
            End If

            k = 7
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 8 - k, 1).Equals("1") Then
                    Label_input_8_state.Text = "Выход-" & k + 1 & " ext-0" & ": ВКЛ"
                    Label_input_8_state.BackColor = Color.LightGreen
                Else
                    Label_input_8_state.Text = "Выход-" & k + 1 & " ext-0" & ": выкл"
                    Label_input_8_state.BackColor = Color.White
                End If
            End If

            ' The second half uses characters 9-10 as the gate byte and the four characters 3-6 as
            ' a 16-character field that holds a two-character status code for each channel.
            row2 = to_bin("&H" & Mid$(row_board, 9, 2), 8)
            row3 = to_bin("&H" & Mid$(row_board, 3, 4), 16)
            k = 0
            ' Channel k reads the pair starting at 16-2k-1, so k = 0 reads positions 15-16, k = 3
            ' reads 9-10 and k = 7 reads 1-2. Code 00 shows vxod_ok on light green and 01 shows
            ' vxod_no on red. Codes 10 and 11 show vxod_no with " KZ" or " OBRIV" appended, on
            ' light pink.
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                ' In a single-line If, every statement after Then, including the one after the
                ' colon, belongs to the condition, so the colour changes only with its caption.
                ' The four codes exclude each other, so at most one line fires. ext0_vxod_cfg must
                ' have entries 0 to 7.
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_1_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_1_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_1_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_1_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_1_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_1_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_1_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_1_state.BackColor = Color.LightPink
            End If

            k = 1
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_2_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_2_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_2_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_2_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_2_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_2_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_2_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_2_state.BackColor = Color.LightPink
            End If

            k = 2
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_3_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_3_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_3_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_3_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_3_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_3_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_3_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_3_state.BackColor = Color.LightPink
            End If

            k = 3
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_4_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_4_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_4_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_4_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_4_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_4_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_4_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_4_state.BackColor = Color.LightPink
            End If

            k = 4
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_5_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_5_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_5_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_5_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_5_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_5_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_5_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_5_state.BackColor = Color.LightPink
            End If

            k = 5
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_6_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_6_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_6_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_6_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_6_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_6_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_6_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_6_state.BackColor = Color.LightPink
            End If

            k = 6
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_7_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_7_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_7_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_7_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_7_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_7_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_7_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_7_state.BackColor = Color.LightPink
            End If

            k = 7
            If Mid$(row2, 8 - k, 1).Equals("1") Then
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("00") Then Label_output_8_state.Text = ext0_vxod_cfg(k).vxod_ok : Label_output_8_state.BackColor = Color.LightGreen
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("01") Then Label_output_8_state.Text = ext0_vxod_cfg(k).vxod_no : Label_output_8_state.BackColor = Color.Red
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("10") Then Label_output_8_state.Text = ext0_vxod_cfg(k).vxod_no & " KZ" : Label_output_8_state.BackColor = Color.LightPink
                If Mid$(row3, 16 - 2 * k - 1, 2).Equals("11") Then Label_output_8_state.Text = ext0_vxod_cfg(k).vxod_no & " OBRIV" : Label_output_8_state.BackColor = Color.LightPink
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills a block of DataGridView_sockets four columns wide and eight rows deep from the first
    ''' eight hex characters of row_sockets. Each pair of characters is one byte, and byte n (n = 0
    ''' to 3) drives column n. Unlike plot_ext0_board, every cell is rewritten on each call.
    ''' </summary>
    Private Sub plot_sockets(row_sockets As String)
        Try

            Dim row2 As String
            Dim k As Integer
            ' Characters 1-2 are the first byte. The later blocks use 3-4, 5-6 and 7-8 for columns
            ' 1, 2 and 3.
            row2 = to_bin("&H" & Mid$(row_sockets, 1, 2), 8)

            ' Row k reads character 8-k, so row 0 (Розетка-1) comes from the last character and
            ' row 7 from the first. The grid needs at least eight rows and four columns; otherwise
            ' the indexer throws, the Catch hides it, and the remaining cells stay as they were.
            For k = 0 To 7
                ' The reset to an empty white cell matters for the colour. Only the ВКЛ branch
                ' sets a background, so without this reset a socket that turns off would keep its
                ' light-green fill.
                DataGridView_sockets.Item(0, k).Value = ""
                DataGridView_sockets.Item(0, k).Style.BackColor = Color.White
                ' Any character other than "0" counts as on.
                If Mid$(row2, 8 - k, 1).Equals("0") Then
                    DataGridView_sockets.Item(0, k).Value = "Розетка-" & k + 1 & ": выкл"
                Else
                    DataGridView_sockets.Item(0, k).Value = "Розетка-" & k + 1 & ": ВКЛ"
                    DataGridView_sockets.Item(0, k).Style.BackColor = Color.LightGreen
                End If
            Next

            '-------------

            row2 = to_bin("&H" & Mid$(row_sockets, 3, 2), 8)

            ' Same decoding for the second byte, written to column 1.
            For k = 0 To 7
                DataGridView_sockets.Item(1, k).Value = ""
                DataGridView_sockets.Item(1, k).Style.BackColor = Color.White
                If Mid$(row2, 8 - k, 1).Equals("0") Then
                    DataGridView_sockets.Item(1, k).Value = "Розетка-" & k + 1 & ": выкл"
                Else
                    DataGridView_sockets.Item(1, k).Value = "Розетка-" & k + 1 & ": ВКЛ"
                    DataGridView_sockets.Item(1, k).Style.BackColor = Color.LightGreen
                End If
            Next

            '-------------

            row2 = to_bin("&H" & Mid$(row_sockets, 5, 2), 8)

            ' Same decoding for the third byte, written to column 2.
            For k = 0 To 7
                DataGridView_sockets.Item(2, k).Value = ""
                DataGridView_sockets.Item(2, k).Style.BackColor = Color.White
                If Mid$(row2, 8 - k, 1).Equals("0") Then
                    DataGridView_sockets.Item(2, k).Value = "Розетка-" & k + 1 & ": выкл"
                Else
                    DataGridView_sockets.Item(2, k).Value = "Розетка-" & k + 1 & ": ВКЛ"
                    DataGridView_sockets.Item(2, k).Style.BackColor = Color.LightGreen
                End If
            Next

            '-------------

            row2 = to_bin("&H" & Mid$(row_sockets, 7, 2), 8)

            ' Same decoding for the fourth byte, written to column 3.
            For k = 0 To 7
                DataGridView_sockets.Item(3, k).Value = ""
                DataGridView_sockets.Item(3, k).Style.BackColor = Color.White
                If Mid$(row2, 8 - k, 1).Equals("0") Then
                    DataGridView_sockets.Item(3, k).Value = "Розетка-" & k + 1 & ": выкл"
                Else
                    DataGridView_sockets.Item(3, k).Value = "Розетка-" & k + 1 & ": ВКЛ"
                    DataGridView_sockets.Item(3, k).Style.BackColor = Color.LightGreen
                End If
            Next

            '-------------

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one expansion board into DataGridView_ext_board. ext_board is 1-based and owns two
    ''' columns: 2*(ext_board-1) for inputs and the next one for outputs, so board 1 uses columns 0
    ''' and 1 and board 3 uses 4 and 5. The configuration byte decides which of the eight rows in
    ''' each column get text; the other rows are left blank and white.
    ''' </summary>
    Private Sub plot_ext_board(ext_board As Integer, row_board As String)
        Try

            Dim row2, row3, row4 As String
            Dim k As Integer
            Dim b_out As Boolean
            ' The first byte (characters 1-2) is the configuration. Its last two binary characters
            ' give the usage type, and its characters 3-6 are flags for channels 4 to 7. Its first
            ' two characters are not read.
            row2 = to_bin("&H" & Mid$(row_board, 1, 2), 8)
            row3 = Mid$(row2, 7, 2) ' тип использования входов
            row4 = Mid$(row2, 3, 4) ' какие входы(выходы) используются

            ' Characters 7-8 carry the on/off states for the output column.
            row2 = to_bin("&H" & Mid$(row_board, 7, 2), 8)

            For k = 0 To 7
                DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, k).Value = "" 'состояние выходов
                DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, k).Style.BackColor = Color.White
                ' Type 00 shows only outputs 1 to 4, and type 01 shows all eight; with type 10 or
                ' 11 the output column stays blank. These match the three layouts named in
                ' ComboBox_ext_type_SelectedIndexChanged: four inputs plus four outputs, eight
                ' outputs, and eight inputs.
                If (row3.Equals("00") And k < 4) Or row3.Equals("01") Then
                    If Mid$(row2, 8 - k, 1).Equals("0") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, k).Value = "Выход-" & k + 1 & ": выкл"
                    Else
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, k).Value = "Выход-" & k + 1 & ": ВКЛ"
                        DataGridView_ext_board.Item(2 * (ext_board - 1) + 1, k).Style.BackColor = Color.LightGreen
                    End If
                End If

            Next

            ' Characters 3-6 become 16 binary characters, two for each input channel, read right
            ' to left as in plot_ext0_board.
            row2 = to_bin("&H" & Mid$(row_board, 3, 4), 16) ' состояние входов

            For k = 0 To 7
                DataGridView_ext_board.Item(2 * (ext_board - 1), k).Value = "" ' входы
                DataGridView_ext_board.Item(2 * (ext_board - 1), k).Style.BackColor = Color.White
                ' b_out is reset on every pass, so one channel's decision cannot carry over to the
                ' next.
                b_out = False
                If row3.Equals("10") Then b_out = True
                If row3.Equals("00") And k < 4 Then b_out = True
                ' For channels 4 to 7, a flag in row4 can show the input whatever the type: k = 4
                ' reads row4 position 4, and k = 7 reads position 1. For example, with type 01,
                ' input k = 5 still appears beside the eight outputs when row4 character 3 is "1".
                If k > 3 Then
                    ' проверяем используется ли вход(выход) в случае входов и выходов
                    If Mid$(row4, 4 - (k - 4), 1).Equals("1") Then b_out = True
                End If

                If b_out Then
                    ' Same four codes as the built-in board, with captions taken from
                    ' ext_vxod_cfg(ext_board - 1, k), so that array needs a row for each board and
                    ' eight channels.
                    If Mid$(row2, 16 - 2 * k - 1, 2).Equals("00") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Value = ext_vxod_cfg(ext_board - 1, k).vxod_ok
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Style.BackColor = Color.LightGreen
                    End If
                    If Mid$(row2, 16 - 2 * k - 1, 2).Equals("01") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Value = ext_vxod_cfg(ext_board - 1, k).vxod_no
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Style.BackColor = Color.Red
                    End If
                    If Mid$(row2, 16 - 2 * k - 1, 2).Equals("10") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Value = ext_vxod_cfg(ext_board - 1, k).vxod_no & " KZ"
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Style.BackColor = Color.LightPink
                    End If
                    If Mid$(row2, 16 - 2 * k - 1, 2).Equals("11") Then
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Value = ext_vxod_cfg(ext_board - 1, k).vxod_no & " OBRIV"
                        DataGridView_ext_board.Item(2 * (ext_board - 1), k).Style.BackColor = Color.LightPink
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on each tick of Timer_check_data and moves at most one message from DataQueue to
    ''' messageReceived_, so a burst of arrivals is handled one per timer interval. It then
    ''' refreshes the connection-count label.
    ''' </summary>
    Private Sub Timer_check_data_Tick(sender As Object, e As EventArgs) Handles Timer_check_data.Tick
        Try
            Static count As Integer = 0
            ' The five-slot array is replaced by the dequeued item, and only its first four
            ' elements are passed on, in order.
            Dim data_row(4) As Object
            'check received data every timer interval
            If DataQueue.Count > 0 Then
                'dequeue data
                data_row = DataQueue.Dequeue
                messageReceived_(data_row(0), data_row(1), data_row(2), data_row(3))
            End If
            ' clients.Count fills placeholder {0}, while online_server and online_server_port are
            ' joined into the format string itself.
            Label_connection.Text = String.Format("{0} соединений на ТСР-сервер " & online_server & ", порт " & online_server_port, clients.Count)
        Catch ex As Exception
            ' Unlike the decoders, this handler reports its errors, showing the full exception
            ' text.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen layout for the currently selected board and renumbers that board's channel
    ''' nodes in TreeView_Config under the root node at index 8. board is 1-based, so board 1 writes
    ''' ext_board_type(0) and uses child node 0. Going by the branch comments, sub-node 1 lists
    ''' outputs and sub-node 2 lists inputs.
    ''' </summary>
    Private Sub ComboBox_ext_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ext_type.SelectedIndexChanged
        Try
            Dim k As Integer
            ' The choice is stored before the tree is touched, so it is kept even if tree indexing
            ' fails. An index outside 0 to 2, such as -1 when nothing is selected, is stored but
            ' leaves the tree unchanged.
            ext_board_type(board - 1) = ComboBox_ext_type.SelectedIndex

            ' The 0 To 4 loops number five nodes, but the following 4 To 7 loops blank node 4
            ' again. The net result is nodes 1 to 4 numbered and 5 to 8 blank in both lists. Each
            ' list must hold eight children, or the indexer throws and the Catch hides it.
            If ComboBox_ext_type.SelectedIndex = 0 Then ' 4 входа + 4 выхода
                For k = 0 To 4
                    ' The Integer k + 1 is converted to its text form when assigned to Text.
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(1).Nodes.Item(k).Text = k + 1
                Next
                For k = 4 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(1).Nodes.Item(k).Text = ""
                Next
                For k = 0 To 4
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(2).Nodes.Item(k).Text = k + 1
                Next
                For k = 4 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(2).Nodes.Item(k).Text = ""
                Next
            End If

            ' The eight-output layout numbers every node in sub-node 1 and blanks every node in
            ' sub-node 2; the eight-input layout below does the reverse.
            If ComboBox_ext_type.SelectedIndex = 1 Then ' 8 выходов
                For k = 0 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(1).Nodes.Item(k).Text = k + 1
                Next
                For k = 0 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(2).Nodes.Item(k).Text = ""
                Next
            End If

            If ComboBox_ext_type.SelectedIndex = 2 Then ' 8 входов
                For k = 0 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(1).Nodes.Item(k).Text = ""
                Next
                For k = 0 To 7
                    TreeView_Config.Nodes.Item(8).Nodes.Item(board - 1).Nodes.Item(2).Nodes.Item(k).Text = k + 1
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When connected, a click on the first status label sends one of two commands, depending on
    ''' the wording the label shows: a caption containing ВКЛ sends *#10; and one containing выкл
    ''' sends *#19;. plot_ext0_board fills this label from ext0_vxod_cfg(0).vxod_ok or vxod_no, so
    ''' whether a click sends anything depends on those configured captions.
    ''' </summary>
    Private Sub Label_output_1_state_Click(sender As Object, e As EventArgs) Handles Label_output_1_state.Click
        Try
            Dim res As Integer
            ' Until client_start is True, a click sends nothing and shows nothing.
            If Not client_start Then Exit Sub
            Dim str2 As String
            str2 = "ВКЛ"
            ' InStr returns the 1-based position of the match, or 0 when it is absent, so res > 0
            ' means the caption contains the word. ВКЛ is tested first, so a caption containing
            ' both words sends *#10;.
            res = InStr(Label_output_1_state.Text, str2)
            If res > 0 Then
                ' Frame: "{", the IMEI field, "/COMMAND:", the code field with the command,
                ' "/OKO-CONFIGURATOR}", then a newline. The field values are inserted unchecked,
                ' and any send failure is shown in a message box.
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#10;/OKO-CONFIGURATOR}" & vbNewLine)
            Else
                str2 = "выкл"
                ' Under the default binary comparison, "выкл" and "ВКЛ" differ by case, so this
                ' branch is reached only when the uppercase word is absent. A caption with neither
                ' word sends nothing.
                res = InStr(Label_output_1_state.Text, str2)
                If res > 0 Then
                    ' Same frame as the other branch, carrying command *#19;.
                    connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "*#19;/OKO-CONFIGURATOR}" & vbNewLine)
                End If
            End If
        Catch ex As Exception
            ' Shows only ex.Message, which is shorter than the full ex.ToString that the timer
            ' handler displays.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
