Imports DrareLor.DrareLor
Imports DrareLor.XIGLV_Modules

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " XIRowsCreate "

    ''' <summary>XIRowsCreate</summary>
    Public Sub XIRowsCreate()
        ' Rebuilds the component rows. Each Stream flag with a row call adds one row, with marker
        ' 1 or 2 set by the flag, and XI_RowsBuild then runs once at the end.
        Dim lvblnBuild As Boolean = True

        ' With On Error Resume Next, a statement that raises continues at the next statement. A
        ' failing row call is therefore passed over, and the rows after it and XI_RowsBuild still
        ' run. If XIListViewSomething is Nothing, every call in the With block raises and is
        ' passed over, and the method returns without showing an error.
        On Error Resume Next

        ' Every row call receives this tag. XIMenuCreate writes the same string separately, so
        ' changing one does not change the other.
        Dim lvstrImage As String = "{XRS}{XIR16x16}"
        ' Every row receives 3 as its image column.
        Dim lvintImageColumn As Integer = 3
        ' lvstrColor is passed only for rows that show a Stream value. lvintGroupIndex is never
        ' changed after it is set, so every row goes to group 0.
        Dim lvstrColor As String, lvintGroupIndex As Integer
        ' Integer locals already start at 0, so this assignment leaves the value as it was. It is
        ' still the one place to edit: every XI_RowsCreate call below passes this same variable,
        ' so a different value here would move all rows together into that one group.
        lvintGroupIndex = 0
        ' Three comma-separated components, in the same three-part layout as the "-, -, -" passed
        ' for rows without a value.
        lvstrColor = "62, 123, 175"

        ' The With expression is evaluated once, when the block is entered, and every dotted call
        ' inside uses that one reference. If XIListViewSomething is given a new object while the
        ' block runs, the remaining calls still go to the object captured here, not to the new
        ' one.
        With XIListViewSomething

            ' Runs before any row is created. Placed after the XI_RowsCreate calls, XI_RowsClear
            ' would act on the rows this method has just added.
            .XI_RowsClear(False)

            ' Each Select Case reads its flag once, and the blocks run top to bottom. Rows are
            ' therefore created in block order, not in the numeric order of their codes: 19DS2 is
            ' created after 28DS1, and 41ER0 after 98GX7. Each Select Case compares the value with
            ' False first and then True, so for a Boolean flag exactly one arm matches. Of the 51
            ' Select Case blocks in this method, 41 hold row calls. With Boolean flags and no
            ' failing call, the list therefore receives 41 rows before XI_RowsBuild.
            Select Case Stream.XI_11AS8
                ' Both arms create the same row and differ only in the sixth argument: 1 when the
                ' flag is False and 2 when it is True. That argument sets the row's status marker.
                ' The flag decides the marker, never whether the row appears, and each flag gives
                ' exactly one row. Splitting this row text on tabs gives six fields: "", "...",
                ' Languages.LX_11AS8, "11AS8", "Bas" and "". Field 1 holds "..." where value rows
                ' show a Stream value.
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_11AS8 & vbTab & "11AS8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                ' Worked case: with Stream.XI_11AS8 True, this arm passes 1 and 2 as the fifth and
                ' sixth arguments. With False, the arm above passes 1 and 1. Text, color, image
                ' tag, image column and group are written out twice, once per arm. A change to any
                ' of them must go into both lines, or the row would differ between the two flag
                ' states.
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_11AS8 & vbTab & "11AS8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Both arms are empty, so the XI_20DS1 flag adds no row whatever its value. The
            ' property is still read, and an error raised while reading it is passed over like any
            ' other under On Error Resume Next.
            Select Case Stream.XI_20DS1
                Case False
                Case True
            End Select

            ' Same empty form as the XI_20DS1 block: the value of XI_21DS1 has no effect on the
            ' list.
            Select Case Stream.XI_21DS1
                Case False
                Case True
            End Select

            ' XI_22DS1 is read and nothing else happens; the list is the same for False and True.
            Select Case Stream.XI_22DS1
                Case False
                Case True
            End Select

            ' This is the last of the four empty DS1 blocks, 20DS1 through 23DS1, so the DS1 rows
            ' in the list begin at 24DS1.
            Select Case Stream.XI_23DS1
                Case False
                Case True
            End Select

            ' This is the first of five consecutive DS1 rows, 24DS1 through 28DS1. In each call
            ' the Languages member and the code literal are written separately. Nothing in the
            ' call ties them together, so both must name the same code, or a row would show one
            ' code's text beside another code.
            Select Case Stream.XI_24DS1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_24DS1 & vbTab & "24DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_24DS1 & vbTab & "24DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' If Languages.LX_25DS1 is Nothing, & turns it into an empty string. Field 2 of this
            ' row is then empty, while the code "25DS1" in field 3 and "Bas" in field 4 stay in
            ' place.
            Select Case Stream.XI_25DS1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_25DS1 & vbTab & "25DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_25DS1 & vbTab & "25DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_26DS1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_26DS1 & vbTab & "26DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_26DS1 & vbTab & "26DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_27DS1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_27DS1 & vbTab & "27DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_27DS1 & vbTab & "27DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_28DS1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_28DS1 & vbTab & "28DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_28DS1 & vbTab & "28DS1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' XI_19DS2 decides only the marker. The text in field 1 comes from a separate
            ' property, XI_19DS3, which is read in whichever arm runs. A False flag with a set
            ' XI_19DS3 therefore still shows that value, only with marker 1 instead of 2.
            Select Case Stream.XI_19DS2
                ' Field 1 comes from Stream.XI_19DS3 instead of "...", and the color argument is
                ' lvstrColor instead of "-, -, -". In every shown row these two go together: each
                ' row with a Stream value passes lvstrColor, and each "..." row passes "-, -, -".
                ' If the value is Nothing, & adds an empty string, so field 1 is empty rather than
                ' "...". A tab inside the value would add a field and move the name, the code and
                ' "Bas" one field to the right.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_19DS3 & vbTab & Languages.LX_19DS2 & vbTab & "19DS2" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_19DS3 & vbTab & Languages.LX_19DS2 & vbTab & "19DS2" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Unlike the other blocks, XI_69RM0 is compared with a number, not with True or False.
            ' Both outcomes add nothing: a nonzero value enters the empty Case Is <> 0 arm, and 0
            ' matches no arm and leaves the block.
            Select Case Stream.XI_69RM0
                Case Is <> 0
            End Select

            ' Three BN5 rows follow, 41BN5 to 43BN5. Each is a "..." row with "-, -, -" as its
            ' color.
            Select Case Stream.XI_41BN5
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_41BN5 & vbTab & "41BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_41BN5 & vbTab & "41BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_42BN5
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_42BN5 & vbTab & "42BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_42BN5 & vbTab & "42BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_43BN5
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_43BN5 & vbTab & "43BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_43BN5 & vbTab & "43BN5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select


            ' CS2 rows for 71CS2 to 73CS2. The XI_74CS2 block after them has empty arms, so only
            ' three of the four CS2 flags add rows.
            Select Case Stream.XI_71CS2
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_71CS2 & vbTab & "71CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_71CS2 & vbTab & "71CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_72CS2
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_72CS2 & vbTab & "72CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_72CS2 & vbTab & "72CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_73CS2
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_73CS2 & vbTab & "73CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_73CS2 & vbTab & "73CS2" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Reading XI_74CS2 changes nothing in the list, because both arms are empty.
            Select Case Stream.XI_74CS2
                Case False
                Case True
            End Select

            ' Two GX7 rows, 97GX7 and then 98GX7. They are created before the ER0 rows, whose
            ' codes start with 41 to 46, which again shows that creation follows block position.
            Select Case Stream.XI_97GX7
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_97GX7 & vbTab & "97GX7" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_97GX7 & vbTab & "97GX7" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_98GX7
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_98GX7 & vbTab & "98GX7" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_98GX7 & vbTab & "98GX7" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Six ER0 rows follow, 41ER0 to 46ER0, one for each flag. With all six flags False,
            ' all six rows carry marker 1. Each flag that is True changes only its own row's
            ' marker to 2, never the marker of a neighbouring row.
            Select Case Stream.XI_41ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_41ER0 & vbTab & "41ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_41ER0 & vbTab & "41ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_42ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_42ER0 & vbTab & "42ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_42ER0 & vbTab & "42ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_43ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_43ER0 & vbTab & "43ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_43ER0 & vbTab & "43ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_44ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_44ER0 & vbTab & "44ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_44ER0 & vbTab & "44ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_45ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_45ER0 & vbTab & "45ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_45ER0 & vbTab & "45ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_46ER0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_46ER0 & vbTab & "46ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_46ER0 & vbTab & "46ER0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' 22MG1 is the only MG1 code in this method, so this block adds the single MG1 row.
            Select Case Stream.XI_22MG1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_22MG1 & vbTab & "22MG1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_22MG1 & vbTab & "22MG1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Rows for 87YO9 and 88YO9, in the same "..." form as the rows above.
            Select Case Stream.XI_87YO9
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_87YO9 & vbTab & "87YO9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_87YO9 & vbTab & "87YO9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_88YO9
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_88YO9 & vbTab & "88YO9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_88YO9 & vbTab & "88YO9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Rows for 11AP1 and 12AP1. In an ordinal ascending comparison of the code strings,
            ' "11AP1" comes before "11AS8", because P precedes S at the fourth character.
            Select Case Stream.XI_11AP1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_11AP1 & vbTab & "11AP1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_11AP1 & vbTab & "11AP1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_12AP1
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_12AP1 & vbTab & "12AP1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_12AP1 & vbTab & "12AP1" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Rows for 52ET3 and 53ET3, both in the "..." form.
            Select Case Stream.XI_52ET3
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_52ET3 & vbTab & "52ET3" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_52ET3 & vbTab & "52ET3" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_53ET3
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_53ET3 & vbTab & "53ET3" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_53ET3 & vbTab & "53ET3" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select


            ' The flag XI_74BK8 and the earlier XI_74CS2 are different properties despite their
            ' shared digits. This one adds a row and XI_74CS2 does not.
            Select Case Stream.XI_74BK8
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_74BK8 & vbTab & "74BK8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_74BK8 & vbTab & "74BK8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Four KH9 blocks follow with row calls, 87KH9 to 90KH9, while the 91KH9 block after
            ' them is empty. Value rows and "..." rows alternate here: 87KH9 and 89KH9 show Stream
            ' values, and 88KH9 and 90KH9 show "...".
            Select Case Stream.XI_87KH9
                ' Same value-and-color form as the 19DS2 row; the value comes from Stream.XI_87KH8
                ' and the color is lvstrColor.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_87KH8 & vbTab & Languages.LX_87KH9 & vbTab & "87KH9" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_87KH8 & vbTab & Languages.LX_87KH9 & vbTab & "87KH9" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' 88KH9 sits between two value rows but is itself a "..." row, so it passes "-, -, -"
            ' rather than lvstrColor.
            Select Case Stream.XI_88KH9
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_88KH9 & vbTab & "88KH9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_88KH9 & vbTab & "88KH9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_89KH9
                ' The value shown in the 89KH9 row is Stream.XI_87KH7, while the 87KH9 row above
                ' shows Stream.XI_87KH8.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_87KH7 & vbTab & Languages.LX_89KH9 & vbTab & "89KH9" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_87KH7 & vbTab & Languages.LX_89KH9 & vbTab & "89KH9" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' 90KH9 is the last KH9 row created; the 91KH9 flag below is read but adds no row.
            Select Case Stream.XI_90KH9
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_90KH9 & vbTab & "90KH9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_90KH9 & vbTab & "90KH9" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Both arms are empty, so the value of XI_91KH9 has no effect on the list.
            Select Case Stream.XI_91KH9
                Case False
                Case True
            End Select

            ' Rows for 36XN8 and 37XN8, in the "..." form.
            Select Case Stream.XI_36XN8
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_36XN8 & vbTab & "36XN8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_36XN8 & vbTab & "36XN8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_37XN8
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_37XN8 & vbTab & "37XN8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_37XN8 & vbTab & "37XN8" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Rows for 14UC0 and 15UC0, in the "..." form.
            Select Case Stream.XI_14UC0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_14UC0 & vbTab & "14UC0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_14UC0 & vbTab & "14UC0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_15UC0
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_15UC0 & vbTab & "15UC0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_15UC0 & vbTab & "15UC0" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select


            ' These are three empty AD5 blocks, 31AD5 to 33AD5. Their flags are read but add no
            ' rows, so the AD5 rows start at 34AD5.
            Select Case Stream.XI_31AD5
                Case False
                Case True
            End Select

            Select Case Stream.XI_32AD5
                Case False
                Case True
            End Select

            ' The last of the empty AD5 blocks; the value of XI_33AD5 has no effect on the list.
            Select Case Stream.XI_33AD5
                Case False
                Case True
            End Select

            ' Of the five AD5 flags, only 34AD5 and 35AD5 add rows. 34AD5 is a value row with
            ' lvstrColor, and 35AD5 right after it is a plain "..." row with "-, -, -".
            Select Case Stream.XI_34AD5
                ' Same value-and-color form as the 19DS2 row; the value comes from
                ' Stream.XI_34AD6.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_34AD6 & vbTab & Languages.LX_34AD5 & vbTab & "34AD5" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_34AD6 & vbTab & Languages.LX_34AD5 & vbTab & "34AD5" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            Select Case Stream.XI_35AD5
                Case False : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_35AD5 & vbTab & "35AD5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & "..." & vbTab & Languages.LX_35AD5 & vbTab & "35AD5" & vbTab & "Bas" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' The FT3 pair are the last rows created, and both are value rows. With the flags
            ' False and True, 57FT3 gets marker 1 and 58FT3 gets marker 2, each showing its own
            ' Stream value.
            Select Case Stream.XI_57FT3
                ' Same value-and-color form as the 19DS2 row; the value comes from
                ' Stream.XI_57FT1.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_57FT1 & vbTab & Languages.LX_57FT3 & vbTab & "57FT3" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_57FT1 & vbTab & Languages.LX_57FT3 & vbTab & "57FT3" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' This is the last row call before XI_RowsBuild. A row block added below this one but
            ' above that call is included in the build. A row created after XI_RowsBuild would be
            ' added after the single build call has already run.
            Select Case Stream.XI_58FT3
                ' The value shown in the 58FT3 row is Stream.XI_57FT2, while the 57FT3 row above
                ' shows Stream.XI_57FT1.
                Case False : .XI_RowsCreate(vbTab & Stream.XI_57FT2 & vbTab & Languages.LX_58FT3 & vbTab & "58FT3" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 1, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
                Case True : .XI_RowsCreate(vbTab & Stream.XI_57FT2 & vbTab & Languages.LX_58FT3 & vbTab & "58FT3" & vbTab & "Bas" & vbTab, "", lvstrColor, FontStyle.Regular, 1, 2, "FileName", 0, lvstrImage, lvintImageColumn, "{XIBold}", lvintGroupIndex, "", False)
            End Select

            ' Runs once, after every XI_RowsCreate call, with SortOrder.Ascending and column 3. In
            ' the tab split of a row text, field 3 counting from zero holds the code, such as
            ' "11AS8". The number 3 is also the value of lvintImageColumn.
            .XI_RowsBuild(SortOrder.Ascending, 3, True)

        End With

    End Sub

#End Region

#Region " XIMenuCreate "

    ''' <summary>XIMenuCreate</summary>
    Public Sub XIMenuCreate()

        ' Same error handling as XIRowsCreate: a failing call is passed over and the remaining
        ' calls still run.
        On Error Resume Next

        ' Same literal as the row image tag in XIRowsCreate, kept as a separate copy.
        Dim lvstrImage As String = "{XRS}{XIR16x16}"

        ' This uses the same single evaluation of XIListViewSomething as XIRowsCreate. If it is
        ' Nothing, the clear, create and build calls each raise and are passed over, and the
        ' method returns without showing an error.
        With XIListViewSomething
            ' Runs before XI_MenuCreate; in the other order it would act on the entry just added.
            .XI_MenuClear()
            ' The entry text and the image tag are joined by one tab: Languages.LM_01MN0, then
            ' vbTab, then "{XRS}{XIR16x16}". A tab inside the localized text would add a field
            ' ahead of the tag.
            .XI_MenuCreate(Languages.LM_01MN0 & vbTab & lvstrImage)
            ' XI_MenuBuild runs after the one XI_MenuCreate call. When the clear and the create
            ' both succeed, it works on a menu holding exactly one entry. Under On Error Resume
            ' Next it also runs when XI_MenuCreate has failed, and then works on the cleared menu.
            ' The argument 190 is a literal used only in this call.
            .XI_MenuBuild(190)
        End With

    End Sub

#End Region

End Class
