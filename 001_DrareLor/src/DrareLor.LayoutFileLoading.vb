' Reads a saved layout file into the control's XI_ fields and then hands off to XI_LoadSettings.
' XI_DirectBuildLoad clears any old XITempFile, calls XI_Decrypt with XITempKey and the chosen
' file, and reads the text that call leaves in XITempFile one line at a time. Each line is split
' on "=", and its first field is a key choosing which fields take the values after it: most keys
' fill one field, some fill two or eight, and the color keys build Pens from three numbers.
' XI_LoadSettings runs only after the whole temp file is read and closed, so it sees every value
' loaded here.
Imports System.IO

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithColumnStructure is not used while reading and is passed unchanged to XI_LoadSettings at
    ''' the end. Fields whose keys do not appear in the file keep whatever values they already had.
    ''' </summary>
    Public Sub XI_DirectBuildLoad(ByVal FileName As String, Optional ByVal WithColumnStructure As Boolean = True)
        ' With Resume Next, any statement that throws is skipped and the next one runs. A
        ' malformed line therefore drops only the assignments that fail, and the rest of the file
        ' still loads.
        On Error Resume Next
        Dim Settings() As String
        Dim CurrentLine As String

        ' A missing layout file ends the call quietly: no temp file is touched and no field
        ' changes.
        If File.Exists(FileName) = False Then
            Exit Sub
        End If

        ' Removing a leftover temp file first means the existence check after XI_Decrypt can only
        ' pass if this call produced the file.
        If File.Exists(XITempFile) = True Then File.Delete(XITempFile)

        ' Nothing is read from FileName directly; parsing uses XITempFile, so this call is
        ' expected to write its output there.
        XI_Decrypt(XITempKey, FileName)

        ' If no temp file appeared, the method leaves before the cursor changes or any field is
        ' set.
        If File.Exists(XITempFile) = False Then Exit Sub

        ' DoEvents lets pending window messages run so the wait cursor is shown before the read
        ' loop blocks the UI thread.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' FreeFile returns an unused legacy file number; it is held as a String and converted back
        ' to a number wherever it is passed to the file functions.
        Dim FileInUse As String = FreeFile()
        FileOpen(FileInUse, XITempFile, OpenMode.Input)

        With FileInUse
            ' Every line is read up to end of file, so a key that appears twice ends up with the
            ' value from its last line.
            While Not EOF(FileInUse)

                CurrentLine = LineInput(FileInUse)
                ' For example "61BC1=abc" gives Settings(0) = "61BC1" and Settings(1) = "abc". A
                ' line with no "=" yields a single element, and any case below that reads
                ' Settings(1) then fails and is skipped.
                Settings = Split(CurrentLine, "=")

                Select Case CurrentLine
                    Case ""
                        'nothing here.
                End Select

                ' Keys are matched exactly against the first field; a key not listed here matches
                ' no case and the line is ignored.
                Select Case Settings(0)
                    ' A 55UG0 line is recognized but sets nothing, so it has the same effect as an
                    ' unknown key.
                    Case "55UG0"
                        'nothing here.
                    Case "11AS8"
                        ' Single-value keys copy the text after the first "=" into one field; any
                        ' further fields on the line are ignored.
                        XI_11AS8 = Settings(1)
                    Case "56AS8"
                        XI_56AS8 = Settings(1)
                    Case "57AS8"
                        XI_57AS8 = Settings(1)
                    Case "61BC1"
                        XI_61BC1 = Settings(1)
                    Case "19DS1"
                        XI_20DS1 = Settings(1)
                    Case "20DS1"
                        XI_20DS1 = Settings(1)
                    Case "27DS1"
                        XI_27DS1 = Settings(1)
                    Case "28DS1"
                        XI_28DS1 = Settings(1)
                    Case "19DS2"
                        ' 19DS2 carries two values, e.g. "19DS2=a=b" sets XI_19DS2 = "a" and
                        ' XI_19DS3 = "b".
                        XI_19DS2 = Settings(1)
                        XI_19DS3 = Settings(2)
                    Case "21DS1"
                        XI_21DS1 = Settings(1)
                    Case "26DS1"
                        XI_26DS1 = Settings(1)
                    Case "42BN5"
                        XI_42BN5 = Settings(1)
                    Case "44ER0"
                        XI_44ER0 = Settings(1)
                    Case "45ER0"
                        XI_45ER0 = Settings(1)
                    Case "34AD5"
                        XI_34AD5 = Settings(1)
                        XI_34AD6 = Settings(2)
                    Case "35AD5"
                        XI_35AD5 = Settings(1)
                    Case "80HC0"
                        XI_80HC0 = Settings(1)
                    Case "80HC1"
                        XI_80HC1 = Settings(1)
                    Case "25PO1"
                        XI_25PO1 = Settings(1)
                    Case "69RM0"
                        XI_69RM0 = Settings(1)
                    Case "22DS1"
                        XI_22DS1 = Settings(1)
                    Case "23DS1"
                        XI_23DS1 = Settings(1)
                    Case "25DS1"
                        XI_25DS1 = Settings(1)
                    ' Each nnHA3 line carries eight values: the first two go to the nnHA3/nnHA4
                    ' fields and the other six to the HA1, HA2, HA7, HA8, HA9 and HS1 fields whose
                    ' number is one lower. Here 81HA3 fills XI_81HA3, XI_81HA4, then XI_80HA1
                    ' through XI_80HS1.
                    Case "81HA3"
                        XI_81HA3 = Settings(1)
                        XI_81HA4 = Settings(2)
                        XI_80HA1 = Settings(3)
                        XI_80HA2 = Settings(4)
                        XI_80HA7 = Settings(5)
                        XI_80HA8 = Settings(6)
                        XI_80HA9 = Settings(7)
                        XI_80HS1 = Settings(8)
                    ' Same pattern one step higher: 82HA3 fills XI_82HA3 and XI_82HA4, then the
                    ' six XI_81 fields.
                    Case "82HA3"
                        XI_82HA3 = Settings(1)
                        XI_82HA4 = Settings(2)
                        XI_81HA1 = Settings(3)
                        XI_81HA2 = Settings(4)
                        XI_81HA7 = Settings(5)
                        XI_81HA8 = Settings(6)
                        XI_81HA9 = Settings(7)
                        XI_81HS1 = Settings(8)
                    Case "83HA3"
                        XI_83HA3 = Settings(1)
                        XI_83HA4 = Settings(2)
                        XI_82HA1 = Settings(3)
                        XI_82HA2 = Settings(4)
                        XI_82HA7 = Settings(5)
                        XI_82HA8 = Settings(6)
                        XI_82HA9 = Settings(7)
                        XI_82HS1 = Settings(8)
                    Case "84HA3"
                        XI_84HA3 = Settings(1)
                        XI_84HA4 = Settings(2)
                        XI_83HA1 = Settings(3)
                        XI_83HA2 = Settings(4)
                        XI_83HA7 = Settings(5)
                        XI_83HA8 = Settings(6)
                        XI_83HA9 = Settings(7)
                        XI_83HS1 = Settings(8)
                    Case "85HA3"
                        XI_85HA3 = Settings(1)
                        XI_85HA4 = Settings(2)
                        XI_84HA1 = Settings(3)
                        XI_84HA2 = Settings(4)
                        XI_84HA7 = Settings(5)
                        XI_84HA8 = Settings(6)
                        XI_84HA9 = Settings(7)
                        XI_84HS1 = Settings(8)
                    Case "86HA3"
                        XI_86HA3 = Settings(1)
                        XI_86HA4 = Settings(2)
                        XI_85HA1 = Settings(3)
                        XI_85HA2 = Settings(4)
                        XI_85HA7 = Settings(5)
                        XI_85HA8 = Settings(6)
                        XI_85HA9 = Settings(7)
                        XI_85HS1 = Settings(8)
                    Case "87HA3"
                        XI_87HA3 = Settings(1)
                        XI_87HA4 = Settings(2)
                        XI_86HA1 = Settings(3)
                        XI_86HA2 = Settings(4)
                        XI_86HA7 = Settings(5)
                        XI_86HA8 = Settings(6)
                        XI_86HA9 = Settings(7)
                        XI_86HS1 = Settings(8)
                    Case "88HA3"
                        XI_88HA3 = Settings(1)
                        XI_88HA4 = Settings(2)
                        XI_87HA1 = Settings(3)
                        XI_87HA2 = Settings(4)
                        XI_87HA7 = Settings(5)
                        XI_87HA8 = Settings(6)
                        XI_87HA9 = Settings(7)
                        XI_87HS1 = Settings(8)
                    ' 89HA3 is the last key of this series; its last six values go to the XI_88
                    ' fields.
                    Case "89HA3"
                        XI_89HA3 = Settings(1)
                        XI_89HA4 = Settings(2)
                        XI_88HA1 = Settings(3)
                        XI_88HA2 = Settings(4)
                        XI_88HA7 = Settings(5)
                        XI_88HA8 = Settings(6)
                        XI_88HA9 = Settings(7)
                        XI_88HS1 = Settings(8)
                    Case "24DS1"
                        XI_24DS1 = Settings(1)
                    Case "41BN5"
                        XI_41BN5 = Settings(1)
                    Case "97GX7"
                        XI_97GX7 = Settings(1)
                    Case "98GX7"
                        XI_98GX7 = Settings(1)
                    Case "22MG1"
                        XI_22MG1 = Settings(1)
                    Case "55GW1"
                        XI_55GW1 = Settings(1)
                    Case "43BN5"
                        XI_43BN5 = Settings(1)
                    Case "41ER0"
                        XI_41ER0 = Settings(1)
                    Case "42ER0"
                        XI_42ER0 = Settings(1)
                    Case "43ER0"
                        XI_43ER0 = Settings(1)
                    Case "46ER0"
                        XI_46ER0 = Settings(1)
                    Case "71CS2"
                        XI_71CS2 = Settings(1)
                    Case "72CS2"
                        XI_72CS2 = Settings(1)
                    Case "73CS2"
                        XI_73CS2 = Settings(1)
                    Case "74CS2"
                        XI_74CS2 = Settings(1)
                    Case "87YO9"
                        XI_87YO9 = Settings(1)
                    Case "88YO9"
                        XI_88YO9 = Settings(1)
                    Case "11AP1"
                        XI_11AP1 = Settings(1)
                    Case "12AP1"
                        XI_12AP1 = Settings(1)
                    Case "52ET3"
                        XI_52ET3 = Settings(1)
                    Case "53ET3"
                        XI_53ET3 = Settings(1)
                    Case "74BK8"
                        XI_74BK8 = Settings(1)
                    Case "01IM1"
                        XI_01IM1 = Settings(1)
                    Case "87KH9"
                        ' 87KH9 also fills XI_87KH8 from the second value, and 89KH9 below fills
                        ' XI_87KH7, so both lines need at least two values after the key.
                        XI_87KH9 = Settings(1)
                        XI_87KH8 = Settings(2)
                    Case "88KH9"
                        XI_88KH9 = Settings(1)
                    Case "89KH9"
                        XI_89KH9 = Settings(1)
                        XI_87KH7 = Settings(2)
                    Case "90KH9"
                        XI_90KH9 = Settings(1)
                    Case "91KH9"
                        XI_91KH9 = Settings(1)
                    Case "36XN8"
                        XI_36XN8 = Settings(1)
                    Case "37XN8"
                        XI_37XN8 = Settings(1)
                    Case "14UC0"
                        XI_14UC0 = Settings(1)
                    Case "15UC0"
                        XI_15UC0 = Settings(1)
                    Case "31AD5"
                        XI_31AD5 = Settings(1)
                    Case "01IML4"
                        ' The three values are implicitly converted to integers and taken as red,
                        ' green and blue, e.g. "01IML4=255=0=0" gives a red pen. A value outside 0
                        ' to 255 or not a number makes FromArgb throw, and the field keeps its
                        ' previous pen.
                        XI_01IML4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "02IML4"
                        XI_02IML4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "03IML4"
                        XI_03IML4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "32AD5"
                        XI_32AD5 = Settings(1)
                    Case "01ATL4"
                        ' The ATL4, IMA4, AZL4 and COL4 keys below build their pens in exactly
                        ' this way from three color values.
                        XI_01ATL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "02ATL4"
                        XI_02ATL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "03ATL4"
                        XI_03ATL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "33AD5"
                        XI_33AD5 = Settings(1)
                    Case "36AD5"
                        XI_36AD5 = Settings(1)
                    Case "36AD6"
                        XI_36AD6 = Settings(1)
                    Case "36AD7"
                        XI_36AD7 = Settings(1)
                    Case "01IMA4"
                        XI_01IMA4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "01AZL4"
                        XI_01AZL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "02AZL4"
                        XI_02AZL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "03AZL4"
                        XI_03AZL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "04AZL4"
                        XI_04AZL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "57FT3"
                        XI_57FT3 = Settings(1)
                        ' 57FT3 and 58FT3 each carry a second value that goes to XI_57FT1 and
                        ' XI_57FT2 respectively.
                        XI_57FT1 = Settings(2)
                    Case "58FT3"
                        XI_58FT3 = Settings(1)
                        XI_57FT2 = Settings(2)
                    Case "33EV8"
                        XI_33EV8 = Settings(1)
                    Case "14FO1"
                        XI_14FO1 = Settings(1)
                    Case "30FO1"
                        XI_30FO1 = Settings(1)
                    Case "30FO2"
                        XI_30FO2 = Settings(1)
                    ' The TT5 keys from 60 to 71 each hold one value.
                    Case "60TT5"
                        XI_60TT5 = Settings(1)
                    Case "61TT5"
                        XI_61TT5 = Settings(1)
                    Case "62TT5"
                        XI_62TT5 = Settings(1)
                    Case "63TT5"
                        XI_63TT5 = Settings(1)
                    Case "64TT5"
                        XI_64TT5 = Settings(1)
                    Case "65TT5"
                        XI_65TT5 = Settings(1)
                    Case "66TT5"
                        XI_66TT5 = Settings(1)
                    Case "67TT5"
                        XI_67TT5 = Settings(1)
                    Case "68TT5"
                        XI_68TT5 = Settings(1)
                    Case "69TT5"
                        XI_69TT5 = Settings(1)
                    Case "70TT5"
                        XI_70TT5 = Settings(1)
                    Case "71TT5"
                        XI_71TT5 = Settings(1)
                    Case "01COL4"
                        ' COL4 pens run from 01 to 10; each needs three color values after the
                        ' key.
                        XI_01COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "02COL4"
                        XI_02COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "03COL4"
                        XI_03COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "04COL4"
                        XI_04COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "05COL4"
                        XI_05COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "06COL4"
                        XI_06COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "07COL4"
                        XI_07COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "08COL4"
                        XI_08COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "09COL4"
                        XI_09COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                    Case "10COL4"
                        XI_10COL4 = New Pen(Color.FromArgb(Settings(1), Settings(2), Settings(3)))
                End Select

            End While

        End With

        ' FileClose takes an array of file numbers, so the single number is wrapped in a
        ' one-element array to close the temp file before settings are applied.
        Dim FileNo() As Integer = {FileInUse}
        FileClose(FileNo)

        ' Runs after the file is closed, so XI_LoadSettings works from the fields as they stand
        ' once every line has been read.
        XI_LoadSettings(WithColumnStructure)
    End Sub

End Class
