' Keeps per-channel alarm bytes and a per-channel flag table for the bypass settings in step.
' Update_Bypass_Config_Legacy rewrites bits 0 and 1 of each alarm byte from the setpoints, the
' map_DiagMode flags, map_HiImmed and the monitor model. Load_Bypass_Settings combines pairs of
' those bytes into one value, spreads its low 11 bits into Alarm_Status, and then calls
' Load_Bypass_Appearance. Both methods walk channels 0 through iNum_Channels inclusive and rows 0
' to 3, with the row choosing the alarm group. Their loop counters are not locals, so each method
' changes shared state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bit 0 of each alarm byte is cleared when that item's condition holds and set otherwise. Bit
    ''' 1 follows map_HiImmed, with a model 3 exception in rows 0 and 1.
    ''' </summary>
    Sub Update_Bypass_Config_Legacy()

        ' Any runtime error, such as an index past the end of an alarm array, is ignored, and
        ' execution continues with the next statement.
        On Error Resume Next


        For iChannel_Bypass_Loop = 0 To iNum_Channels
            ' The Select Case runs the four groups once per channel, in order 0 to 3. Each case
            ' touches only its own alarm arrays.
            For iRow_Bypass_Loop = 0 To 3
                Select Case iRow_Bypass_Loop
                    Case 0 'Current Alarms
                        '-Item 1 High V alarms
                        If map_DiagMode And 1 Then
                            map_CapAlm(iChannel_Bypass_Loop) = map_CapAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_CapAlm(iChannel_Bypass_Loop) = map_CapAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item 2 Reverse Power
                        If map_RevSetpt(iChannel_Bypass_Loop) = 1024 Then
                            map_RevAlm(iChannel_Bypass_Loop) = map_RevAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_RevAlm(iChannel_Bypass_Loop) = map_RevAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        'Item 3 Hi_Lo Immed and reverse switch
                        If map_HiImmed Then ' 1 = off
                            map_CapAlm(iChannel_Bypass_Loop) = map_CapAlm(iChannel_Bypass_Loop) Or &H2
                            map_RevAlm(iChannel_Bypass_Loop) = map_RevAlm(iChannel_Bypass_Loop) Or &H2
                        Else
                            map_CapAlm(iChannel_Bypass_Loop) = map_CapAlm(iChannel_Bypass_Loop) And &HFD
                            If iMonModel = 3 Then
                                map_RevAlm(iChannel_Bypass_Loop) = map_RevAlm(iChannel_Bypass_Loop) Or &H2
                            Else
                                map_RevAlm(iChannel_Bypass_Loop) = map_RevAlm(iChannel_Bypass_Loop) And &HFD
                            End If
                        End If
                    Case 1 'Hi/Lo alarm
                        '-Item 1 High V alarms
                        If map_HiSetpt(iChannel_Bypass_Loop) = 1024 Then
                            map_HiAlm(iChannel_Bypass_Loop) = map_HiAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_HiAlm(iChannel_Bypass_Loop) = map_HiAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item 2 Low V alarms
                        If map_LoSetpt(iChannel_Bypass_Loop) = 0 Then
                            map_LoAlm(iChannel_Bypass_Loop) = map_LoAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_LoAlm(iChannel_Bypass_Loop) = map_LoAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item 3 Hide Low V
                        map_LoAlm(iChannel_Bypass_Loop) = map_LoAlm(iChannel_Bypass_Loop) Or &H2
                        '-Item Hi Immed
                        If map_HiImmed Then 'High voltage "Immed" is 1 when Off
                            map_HiAlm(iChannel_Bypass_Loop) = map_HiAlm(iChannel_Bypass_Loop) Or &H2
                        Else 'Need to check if the "layer" is on
                            ' With map_HiImmed zero, model 3 still sets bit 1 of map_HiAlm, as row
                            ' 0 does for map_RevAlm; other models clear it.
                            If iMonModel = 3 Then
                                map_HiAlm(iChannel_Bypass_Loop) = map_HiAlm(iChannel_Bypass_Loop) Or &H2
                            Else
                                map_HiAlm(iChannel_Bypass_Loop) = map_HiAlm(iChannel_Bypass_Loop) And &HFD
                            End If
                        End If

                    ' Row 2 takes bit 0 of map_CCMAlm from map_DiagMode bit 1 (value 2). Its bit 1
                    ' follows map_HiImmed with no model 3 exception.
                    Case 2 'CCM ALM
                        '-Item 1 High V alarms
                        If map_DiagMode And 2 Then '2-> CCM downgrade checkbox
                            map_CCMAlm(iChannel_Bypass_Loop) = map_CCMAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_CCMAlm(iChannel_Bypass_Loop) = map_CCMAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item Hi Immed
                        If map_HiImmed Then '1 = off
                            map_CCMAlm(iChannel_Bypass_Loop) = map_CCMAlm(iChannel_Bypass_Loop) Or &H2
                        Else 'Need to check if the "layer" is on
                            map_CCMAlm(iChannel_Bypass_Loop) = map_CCMAlm(iChannel_Bypass_Loop) And &HFD
                        End If
                    ' Row 3 repeats the setpoint tests of row 1, but bit 2 (value 4) of
                    ' map_DiagMode also clears bit 0 of both env bytes. For example, a low
                    ' setpoint of 50 with map_DiagMode = 4 still clears bit 0 of map_LoEnvAlm.
                    Case 3 'Hi_Lo_Env (CUR15)
                        '-Item 1 High V alarms
                        If (map_HiSetpt(iChannel_Bypass_Loop) = 1024) Or (map_DiagMode And &H4) Then
                            map_HiEnvAlm(iChannel_Bypass_Loop) = map_HiEnvAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_HiEnvAlm(iChannel_Bypass_Loop) = map_HiEnvAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item 2 Low V alarms
                        If (map_LoSetpt(iChannel_Bypass_Loop) = 0) Or (map_DiagMode And &H4) Then
                            map_LoEnvAlm(iChannel_Bypass_Loop) = map_LoEnvAlm(iChannel_Bypass_Loop) And &HFE
                        Else
                            map_LoEnvAlm(iChannel_Bypass_Loop) = map_LoEnvAlm(iChannel_Bypass_Loop) Or &H1
                        End If
                        '-Item Hi Immed
                        If map_HiImmed Then '1 = off
                            map_HiEnvAlm(iChannel_Bypass_Loop) = map_HiEnvAlm(iChannel_Bypass_Loop) Or &H2
                            map_LoEnvAlm(iChannel_Bypass_Loop) = map_LoEnvAlm(iChannel_Bypass_Loop) Or &H2
                        Else 'Need to check if the "layer" is on
                            ' Unlike map_LoAlm, bit 1 of map_LoEnvAlm is cleared here when
                            ' map_HiImmed is zero.
                            map_HiEnvAlm(iChannel_Bypass_Loop) = map_HiEnvAlm(iChannel_Bypass_Loop) And &HFD
                            map_LoEnvAlm(iChannel_Bypass_Loop) = map_LoEnvAlm(iChannel_Bypass_Loop) And &HFD
                        End If
                End Select
            Next iRow_Bypass_Loop
        Next iChannel_Bypass_Loop
    End Sub
    ''' <summary>
    ''' Fills Alarm_Status(channel, row, flag) with flags 0 to 10 for every row. It calls
    ''' Load_Bypass_Appearance once, after all channels are done.
    ''' </summary>
    Sub Load_Bypass_Settings()
        On Error Resume Next
        For iChannel_Bypass_Loop = 0 To iNum_Channels
            For iRow_Bypass_Loop = 0 To 3
                Select Case iRow_Bypass_Loop
                    Case 0 'Current Alarm
                        ' map_CapAlm is shifted into the high byte and map_RevAlm sits in the low
                        ' byte. Flags 0 to 7 therefore come from map_RevAlm and flags 8 to 10 from
                        ' bits 0 to 2 of map_CapAlm. For example, (3 << 8) Or 1 as integers is
                        ' 769, which sets flags 0, 8 and 9.
                        iDummy_Map = (map_CapAlm(iChannel_Bypass_Loop) << 8) Or map_RevAlm(iChannel_Bypass_Loop)
                        ' Eleven passes read bits 0 to 10 from the bottom up, so bits above 10 are
                        ' never read. A halved value that differs from its Int whole part is taken
                        ' as a set lowest bit.
                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            ' Both branches shift right by one, so the value moves down one bit
                            ' per pass whatever the flag.
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 0, ILoopByte) = True
                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 0, ILoopByte) = False
                                iDummy_Map = iDummy_Map >> 1
                            End If
                        Next ILoopByte
                    Case 1 'Hi_Lo Alarm
                        ' The layout is the same, with map_HiAlm high and map_LoAlm low. Flag 1
                        ' therefore mirrors bit 1 of map_LoAlm, which Update_Bypass_Config_Legacy
                        ' always sets.
                        iDummy_Map = (map_HiAlm(iChannel_Bypass_Loop) << 8) Or map_LoAlm(iChannel_Bypass_Loop)
                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 1, ILoopByte) = True
                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 1, ILoopByte) = False
                                iDummy_Map = iDummy_Map >> 1
                            End If
                        Next ILoopByte
                    Case 2 'CCM Alarm
                        'Unused byte so we fake it with a dummy
                        iDummy_Map = map_CCMAlm(iChannel_Bypass_Loop) << 8
                        ' With the low byte zero, flags 0 to 7 of row 2 always come out False.
                        ' Only flags 8 to 10 follow bits 0 to 2 of map_CCMAlm.
                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 2, ILoopByte) = True
                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 2, ILoopByte) = False
                                iDummy_Map = iDummy_Map >> 1
                            End If
                        Next ILoopByte
                    Case 3 'Hi_Lo_Env Alarm
                        ' map_HiEnvAlm supplies flags 8 to 10 and map_LoEnvAlm supplies flags 0 to
                        ' 7, the same split as rows 0 and 1.
                        iDummy_Map = (map_HiEnvAlm(iChannel_Bypass_Loop) << 8) Or map_LoEnvAlm(iChannel_Bypass_Loop)
                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 3, ILoopByte) = True
                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 3, ILoopByte) = False
                                iDummy_Map = iDummy_Map >> 1
                            End If
                        Next ILoopByte
                End Select
            Next iRow_Bypass_Loop
        Next iChannel_Bypass_Loop

        'Now update the ByPass map
        Call Load_Bypass_Appearance()

    End Sub

End Class
