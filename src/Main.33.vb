' Paints the bypass and stop-mode buttons on the Child_Configure form so each one mirrors a
' Boolean flag in the shared Alarm_Status array, addressed as (channel, group, slot). Seven button
' families are covered, each tied to one group and slot pair: Cap (0, 8), CCM (2, 8), HighS (1,
' 8), HighEnv (3, 8), LowS (1, 0), Rev (0, 0) and LowEnv (3, 0). The stop button of each family
' reads the next slot up (9 or 1). The method only reads Alarm_Status and iNum_Channels and only
' writes button Text and BackColor, so the buttons show whatever the flags hold at the moment of
' the call.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A per-channel flag of False shows Alarm_btn_Bypassed on red, and True shows Alarm_btn_Active
    ''' on lime. A stop flag of False shows Alarm_btn_Immediate on red, and True shows Alarm_btn_Top
    ''' on yellow. Channels 0–4 are always refreshed, and their shared stop button reads channel 0.
    ''' Channels 5–9 and the _CH59 stop button, which reads channel 5, are refreshed only when
    ''' iNum_Channels &gt; 4. For example, with iNum_Channels = 10 and Alarm_Status(6, 3, 0) =
    ''' False, btnLowEnv6_Byp turns red; with iNum_Channels = 4 that button is not touched at all.
    ''' On Error Resume Next lets a failing assignment fall through to the next statement.
    ''' </summary>
    Sub Load_Bypass_Appearance()

        'Private/SQL Based Bypasses
        'Bypass Status is True when Active
        'Bypass Status is False when Bypassed

        On Error Resume Next

3040:    If Not Alarm_Status(0, 0, 8) Then
3050:        Child_Configure.btnCap0_Byp.Text = Alarm_btn_Bypassed
3060:        Child_Configure.btnCap0_Byp.BackColor = System.Drawing.Color.Red
3070:    Else
3080:        Child_Configure.btnCap0_Byp.Text = Alarm_btn_Active
3090:        Child_Configure.btnCap0_Byp.BackColor = System.Drawing.Color.Lime
3100:    End If
3110:    If Not Alarm_Status(1, 0, 8) Then
3120:        Child_Configure.btnCap1_Byp.Text = Alarm_btn_Bypassed
3130:        Child_Configure.btnCap1_Byp.BackColor = System.Drawing.Color.Red
3140:    Else
3150:        Child_Configure.btnCap1_Byp.Text = Alarm_btn_Active
3160:        Child_Configure.btnCap1_Byp.BackColor = System.Drawing.Color.Lime
3170:    End If
3180:    If Not Alarm_Status(2, 0, 8) Then
3190:        Child_Configure.btnCap2_Byp.Text = Alarm_btn_Bypassed
3200:        Child_Configure.btnCap2_Byp.BackColor = System.Drawing.Color.Red
3210:    Else
3220:        Child_Configure.btnCap2_Byp.Text = Alarm_btn_Active
3230:        Child_Configure.btnCap2_Byp.BackColor = System.Drawing.Color.Lime
3240:    End If
3250:    If Not Alarm_Status(3, 0, 8) Then
3260:        Child_Configure.btnCap3_Byp.Text = Alarm_btn_Bypassed
3270:        Child_Configure.btnCap3_Byp.BackColor = System.Drawing.Color.Red
3280:    Else
3290:        Child_Configure.btnCap3_Byp.Text = Alarm_btn_Active
3300:        Child_Configure.btnCap3_Byp.BackColor = System.Drawing.Color.Lime
3310:    End If
3320:    If Not Alarm_Status(4, 0, 8) Then
3330:        Child_Configure.btnCap4_Byp.Text = Alarm_btn_Bypassed
3340:        Child_Configure.btnCap4_Byp.BackColor = System.Drawing.Color.Red
3350:    Else
3360:        Child_Configure.btnCap4_Byp.Text = Alarm_btn_Active
3370:        Child_Configure.btnCap4_Byp.BackColor = System.Drawing.Color.Lime
3380:    End If
3390:    If Not Alarm_Status(0, 0, 9) Then
3400:        Child_Configure.btnCap_Stop.Text = Alarm_btn_Immediate
3410:        Child_Configure.btnCap_Stop.BackColor = System.Drawing.Color.Red
3420:    Else
3430:        Child_Configure.btnCap_Stop.Text = Alarm_btn_Top
3440:        Child_Configure.btnCap_Stop.BackColor = System.Drawing.Color.Yellow
3450:    End If

3500:    If iNum_Channels > 4 Then
3510:        If Not Alarm_Status(5, 0, 8) Then
3520:            Child_Configure.btnCap5_Byp.Text = Alarm_btn_Bypassed
3530:            Child_Configure.btnCap5_Byp.BackColor = System.Drawing.Color.Red
3540:        Else
3550:            Child_Configure.btnCap5_Byp.Text = Alarm_btn_Active
3560:            Child_Configure.btnCap5_Byp.BackColor = System.Drawing.Color.Lime
3570:        End If
3580:        If Not Alarm_Status(6, 0, 8) Then
3590:            Child_Configure.btnCap6_Byp.Text = Alarm_btn_Bypassed
3600:            Child_Configure.btnCap6_Byp.BackColor = System.Drawing.Color.Red
3610:        Else
3620:            Child_Configure.btnCap6_Byp.Text = Alarm_btn_Active
3630:            Child_Configure.btnCap6_Byp.BackColor = System.Drawing.Color.Lime
3640:        End If
3650:        If Not Alarm_Status(7, 0, 8) Then
3660:            Child_Configure.btnCap7_Byp.Text = Alarm_btn_Bypassed
3670:            Child_Configure.btnCap7_Byp.BackColor = System.Drawing.Color.Red
3680:        Else
3690:            Child_Configure.btnCap7_Byp.Text = Alarm_btn_Active
3700:            Child_Configure.btnCap7_Byp.BackColor = System.Drawing.Color.Lime
3710:        End If
3720:        If Not Alarm_Status(8, 0, 8) Then
3730:            Child_Configure.btnCap8_Byp.Text = Alarm_btn_Bypassed
3740:            Child_Configure.btnCap8_Byp.BackColor = System.Drawing.Color.Red
3750:        Else
3760:            Child_Configure.btnCap8_Byp.Text = Alarm_btn_Active
3770:            Child_Configure.btnCap8_Byp.BackColor = System.Drawing.Color.Lime
3780:        End If
3790:        If Not Alarm_Status(9, 0, 8) Then
3800:            Child_Configure.btnCap9_Byp.Text = Alarm_btn_Bypassed
3810:            Child_Configure.btnCap9_Byp.BackColor = System.Drawing.Color.Red
3820:        Else
3830:            Child_Configure.btnCap9_Byp.Text = Alarm_btn_Active
3840:            Child_Configure.btnCap9_Byp.BackColor = System.Drawing.Color.Lime
3850:        End If

3860:        If Not Alarm_Status(5, 0, 9) Then
3870:            Child_Configure.btnCap_Stop_CH59.Text = Alarm_btn_Immediate
3880:            Child_Configure.btnCap_Stop_CH59.BackColor = System.Drawing.Color.Red
3890:        Else
3900:            Child_Configure.btnCap_Stop_CH59.Text = Alarm_btn_Top
3910:            Child_Configure.btnCap_Stop_CH59.BackColor = System.Drawing.Color.Yellow
3920:        End If
3930:    End If

3940:    If Not Alarm_Status(0, 2, 8) Then
3950:        Child_Configure.btnCCM0_Byp.Text = Alarm_btn_Bypassed
3960:        Child_Configure.btnCCM0_Byp.BackColor = System.Drawing.Color.Red
3970:    Else
3980:        Child_Configure.btnCCM0_Byp.Text = Alarm_btn_Active
3990:        Child_Configure.btnCCM0_Byp.BackColor = System.Drawing.Color.Lime
4000:    End If
4010:    If Not Alarm_Status(1, 2, 8) Then
4020:        Child_Configure.btnCCM1_Byp.Text = Alarm_btn_Bypassed
4030:        Child_Configure.btnCCM1_Byp.BackColor = System.Drawing.Color.Red
4040:    Else
4050:        Child_Configure.btnCCM1_Byp.Text = Alarm_btn_Active
4060:        Child_Configure.btnCCM1_Byp.BackColor = System.Drawing.Color.Lime
4070:    End If
4080:    If Not Alarm_Status(2, 2, 8) Then
4090:        Child_Configure.btnCCM2_Byp.Text = Alarm_btn_Bypassed
4100:        Child_Configure.btnCCM2_Byp.BackColor = System.Drawing.Color.Red
4110:    Else
4120:        Child_Configure.btnCCM2_Byp.Text = Alarm_btn_Active
4130:        Child_Configure.btnCCM2_Byp.BackColor = System.Drawing.Color.Lime
4140:    End If
4150:    If Not Alarm_Status(3, 2, 8) Then
4160:        Child_Configure.btnCCM3_Byp.Text = Alarm_btn_Bypassed
4170:        Child_Configure.btnCCM3_Byp.BackColor = System.Drawing.Color.Red
4180:    Else
4190:        Child_Configure.btnCCM3_Byp.Text = Alarm_btn_Active
4200:        Child_Configure.btnCCM3_Byp.BackColor = System.Drawing.Color.Lime
4210:    End If
4220:    If Not Alarm_Status(4, 2, 8) Then
4230:        Child_Configure.btnCCM4_Byp.Text = Alarm_btn_Bypassed
4240:        Child_Configure.btnCCM4_Byp.BackColor = System.Drawing.Color.Red
4250:    Else
4260:        Child_Configure.btnCCM4_Byp.Text = Alarm_btn_Active
4270:        Child_Configure.btnCCM4_Byp.BackColor = System.Drawing.Color.Lime
4280:    End If
4290:    If Not Alarm_Status(0, 2, 9) Then
4300:        Child_Configure.btnCCM_Stop.Text = Alarm_btn_Immediate
4310:        Child_Configure.btnCCM_Stop.BackColor = System.Drawing.Color.Red
4320:    Else
4330:        Child_Configure.btnCCM_Stop.Text = Alarm_btn_Top
4340:        Child_Configure.btnCCM_Stop.BackColor = System.Drawing.Color.Yellow
4350:    End If

4400:    If iNum_Channels > 4 Then
4410:        If Not Alarm_Status(5, 2, 8) Then
4420:            Child_Configure.btnCCM5_Byp.Text = Alarm_btn_Bypassed
4430:            Child_Configure.btnCCM5_Byp.BackColor = System.Drawing.Color.Red
4440:        Else
4450:            Child_Configure.btnCCM5_Byp.Text = Alarm_btn_Active
4460:            Child_Configure.btnCCM5_Byp.BackColor = System.Drawing.Color.Lime
4470:        End If
4480:        If Not Alarm_Status(6, 2, 8) Then
4490:            Child_Configure.btnCCM6_Byp.Text = Alarm_btn_Bypassed
4500:            Child_Configure.btnCCM6_Byp.BackColor = System.Drawing.Color.Red
4510:        Else
4520:            Child_Configure.btnCCM6_Byp.Text = Alarm_btn_Active
4530:            Child_Configure.btnCCM6_Byp.BackColor = System.Drawing.Color.Lime
4540:        End If
4550:        If Not Alarm_Status(7, 2, 8) Then
4560:            Child_Configure.btnCCM7_Byp.Text = Alarm_btn_Bypassed
4570:            Child_Configure.btnCCM7_Byp.BackColor = System.Drawing.Color.Red
4580:        Else
4590:            Child_Configure.btnCCM7_Byp.Text = Alarm_btn_Active
4600:            Child_Configure.btnCCM7_Byp.BackColor = System.Drawing.Color.Lime
4610:        End If
4620:        If Not Alarm_Status(8, 2, 8) Then
4630:            Child_Configure.btnCCM8_Byp.Text = Alarm_btn_Bypassed
4640:            Child_Configure.btnCCM8_Byp.BackColor = System.Drawing.Color.Red
4650:        Else
4660:            Child_Configure.btnCCM8_Byp.Text = Alarm_btn_Active
4670:            Child_Configure.btnCCM8_Byp.BackColor = System.Drawing.Color.Lime
4680:        End If
4690:        If Not Alarm_Status(9, 2, 8) Then
4700:            Child_Configure.btnCCM9_Byp.Text = Alarm_btn_Bypassed
4710:            Child_Configure.btnCCM9_Byp.BackColor = System.Drawing.Color.Red
4720:        Else
4730:            Child_Configure.btnCCM9_Byp.Text = Alarm_btn_Active
4740:            Child_Configure.btnCCM9_Byp.BackColor = System.Drawing.Color.Lime
4750:        End If
4760:        If Not Alarm_Status(5, 2, 9) Then
4770:            Child_Configure.btnCCM_Stop_CH59.Text = Alarm_btn_Immediate
4780:            Child_Configure.btnCCM_Stop_CH59.BackColor = System.Drawing.Color.Red
4790:        Else
4800:            Child_Configure.btnCCM_Stop_CH59.Text = Alarm_btn_Top
4810:            Child_Configure.btnCCM_Stop_CH59.BackColor = System.Drawing.Color.Yellow
4820:        End If
4830:    End If

4840:    If Not Alarm_Status(0, 1, 8) Then
4850:        Child_Configure.btnHighS0_Byp.Text = Alarm_btn_Bypassed
4860:        Child_Configure.btnHighS0_Byp.BackColor = System.Drawing.Color.Red
4870:    Else
4880:        Child_Configure.btnHighS0_Byp.Text = Alarm_btn_Active
4890:        Child_Configure.btnHighS0_Byp.BackColor = System.Drawing.Color.Lime
4900:    End If
4910:    If Not Alarm_Status(1, 1, 8) Then
4920:        Child_Configure.btnHighS1_Byp.Text = Alarm_btn_Bypassed
4930:        Child_Configure.btnHighS1_Byp.BackColor = System.Drawing.Color.Red
4940:    Else
4950:        Child_Configure.btnHighS1_Byp.Text = Alarm_btn_Active
4960:        Child_Configure.btnHighS1_Byp.BackColor = System.Drawing.Color.Lime
4970:    End If
4980:    If Not Alarm_Status(2, 1, 8) Then
4990:        Child_Configure.btnHighS2_Byp.Text = Alarm_btn_Bypassed
5000:        Child_Configure.btnHighS2_Byp.BackColor = System.Drawing.Color.Red
5010:    Else
5020:        Child_Configure.btnHighS2_Byp.Text = Alarm_btn_Active
5030:        Child_Configure.btnHighS2_Byp.BackColor = System.Drawing.Color.Lime
5040:    End If
5050:    If Not Alarm_Status(3, 1, 8) Then
5060:        Child_Configure.btnHighS3_Byp.Text = Alarm_btn_Bypassed
5070:        Child_Configure.btnHighS3_Byp.BackColor = System.Drawing.Color.Red
5080:    Else
5090:        Child_Configure.btnHighS3_Byp.Text = Alarm_btn_Active
5100:        Child_Configure.btnHighS3_Byp.BackColor = System.Drawing.Color.Lime
5110:    End If
5120:    If Not Alarm_Status(4, 1, 8) Then
5130:        Child_Configure.btnHighS4_Byp.Text = Alarm_btn_Bypassed
5140:        Child_Configure.btnHighS4_Byp.BackColor = System.Drawing.Color.Red
5150:    Else
5160:        Child_Configure.btnHighS4_Byp.Text = Alarm_btn_Active
5170:        Child_Configure.btnHighS4_Byp.BackColor = System.Drawing.Color.Lime
5180:    End If
5190:    If Not Alarm_Status(0, 1, 9) Then
5200:        Child_Configure.btnHighS_Stop.Text = Alarm_btn_Immediate
5210:        Child_Configure.btnHighS_Stop.BackColor = System.Drawing.Color.Red
5220:    Else
5230:        Child_Configure.btnHighS_Stop.Text = Alarm_btn_Top
5240:        Child_Configure.btnHighS_Stop.BackColor = System.Drawing.Color.Yellow
5250:    End If

5300:    If iNum_Channels > 4 Then
5310:        If Not Alarm_Status(5, 1, 8) Then
5320:            Child_Configure.btnHighS5_Byp.Text = Alarm_btn_Bypassed
5330:            Child_Configure.btnHighS5_Byp.BackColor = System.Drawing.Color.Red
5340:        Else
5350:            Child_Configure.btnHighS5_Byp.Text = Alarm_btn_Active
5360:            Child_Configure.btnHighS5_Byp.BackColor = System.Drawing.Color.Lime
5370:        End If
5380:        If Not Alarm_Status(6, 1, 8) Then
5390:            Child_Configure.btnHighS6_Byp.Text = Alarm_btn_Bypassed
5400:            Child_Configure.btnHighS6_Byp.BackColor = System.Drawing.Color.Red
5410:        Else
5420:            Child_Configure.btnHighS6_Byp.Text = Alarm_btn_Active
5430:            Child_Configure.btnHighS6_Byp.BackColor = System.Drawing.Color.Lime
5440:        End If
5450:        If Not Alarm_Status(7, 1, 8) Then
5460:            Child_Configure.btnHighS7_Byp.Text = Alarm_btn_Bypassed
5470:            Child_Configure.btnHighS7_Byp.BackColor = System.Drawing.Color.Red
5480:        Else
5490:            Child_Configure.btnHighS7_Byp.Text = Alarm_btn_Active
5500:            Child_Configure.btnHighS7_Byp.BackColor = System.Drawing.Color.Lime
5510:        End If
5520:        If Not Alarm_Status(8, 1, 8) Then
5530:            Child_Configure.btnHighS8_Byp.Text = Alarm_btn_Bypassed
5540:            Child_Configure.btnHighS8_Byp.BackColor = System.Drawing.Color.Red
5550:        Else
5560:            Child_Configure.btnHighS8_Byp.Text = Alarm_btn_Active
5570:            Child_Configure.btnHighS8_Byp.BackColor = System.Drawing.Color.Lime
5580:        End If
5590:        If Not Alarm_Status(9, 1, 8) Then
5600:            Child_Configure.btnHighS9_Byp.Text = Alarm_btn_Bypassed
5610:            Child_Configure.btnHighS9_Byp.BackColor = System.Drawing.Color.Red
5620:        Else
5630:            Child_Configure.btnHighS9_Byp.Text = Alarm_btn_Active
5640:            Child_Configure.btnHighS9_Byp.BackColor = System.Drawing.Color.Lime
5650:        End If
5660:        If Not Alarm_Status(5, 1, 9) Then
5670:            Child_Configure.btnHighS_Stop_CH59.Text = Alarm_btn_Immediate
5680:            Child_Configure.btnHighS_Stop_CH59.BackColor = System.Drawing.Color.Red
5690:        Else
5700:            Child_Configure.btnHighS_Stop_CH59.Text = Alarm_btn_Top
5710:            Child_Configure.btnHighS_Stop_CH59.BackColor = System.Drawing.Color.Yellow
5720:        End If
5730:    End If

5740:    If Not Alarm_Status(0, 1, 0) Then
5750:        Child_Configure.btnLowS0_Byp.Text = Alarm_btn_Bypassed
5760:        Child_Configure.btnLowS0_Byp.BackColor = System.Drawing.Color.Red
5770:    Else
5780:        Child_Configure.btnLowS0_Byp.Text = Alarm_btn_Active
5790:        Child_Configure.btnLowS0_Byp.BackColor = System.Drawing.Color.Lime
5800:    End If
5810:    If Not Alarm_Status(1, 1, 0) Then
5820:        Child_Configure.btnLowS1_Byp.Text = Alarm_btn_Bypassed
5830:        Child_Configure.btnLowS1_Byp.BackColor = System.Drawing.Color.Red
5840:    Else
5850:        Child_Configure.btnLowS1_Byp.Text = Alarm_btn_Active
5860:        Child_Configure.btnLowS1_Byp.BackColor = System.Drawing.Color.Lime
5870:    End If
5880:    If Not Alarm_Status(2, 1, 0) Then
5890:        Child_Configure.btnLowS2_Byp.Text = Alarm_btn_Bypassed
5900:        Child_Configure.btnLowS2_Byp.BackColor = System.Drawing.Color.Red
5910:    Else
5920:        Child_Configure.btnLowS2_Byp.Text = Alarm_btn_Active
5930:        Child_Configure.btnLowS2_Byp.BackColor = System.Drawing.Color.Lime
5940:    End If
5950:    If Not Alarm_Status(3, 1, 0) Then
5960:        Child_Configure.btnLowS3_Byp.Text = Alarm_btn_Bypassed
5970:        Child_Configure.btnLowS3_Byp.BackColor = System.Drawing.Color.Red
5980:    Else
5990:        Child_Configure.btnLowS3_Byp.Text = Alarm_btn_Active
6000:        Child_Configure.btnLowS3_Byp.BackColor = System.Drawing.Color.Lime
6010:    End If
6020:    If Not Alarm_Status(4, 1, 0) Then
6030:        Child_Configure.btnLowS4_Byp.Text = Alarm_btn_Bypassed
6040:        Child_Configure.btnLowS4_Byp.BackColor = System.Drawing.Color.Red
6050:    Else
6060:        Child_Configure.btnLowS4_Byp.Text = Alarm_btn_Active
6070:        Child_Configure.btnLowS4_Byp.BackColor = System.Drawing.Color.Lime
6080:    End If
6090:    If Not Alarm_Status(0, 1, 1) Then
6100:        Child_Configure.btnLowS_Stop.Text = Alarm_btn_Immediate
6110:        Child_Configure.btnLowS_Stop.BackColor = System.Drawing.Color.Red
6120:    Else
6130:        Child_Configure.btnLowS_Stop.Text = Alarm_btn_Top
6140:        Child_Configure.btnLowS_Stop.BackColor = System.Drawing.Color.Yellow
6150:    End If

6200:    If iNum_Channels > 4 Then
6210:        If Not Alarm_Status(5, 1, 0) Then
6220:            Child_Configure.btnLowS5_Byp.Text = Alarm_btn_Bypassed
6230:            Child_Configure.btnLowS5_Byp.BackColor = System.Drawing.Color.Red
6240:        Else
6250:            Child_Configure.btnLowS5_Byp.Text = Alarm_btn_Active
6260:            Child_Configure.btnLowS5_Byp.BackColor = System.Drawing.Color.Lime
6270:        End If
6280:        If Not Alarm_Status(6, 1, 0) Then
6290:            Child_Configure.btnLowS6_Byp.Text = Alarm_btn_Bypassed
6300:            Child_Configure.btnLowS6_Byp.BackColor = System.Drawing.Color.Red
6310:        Else
6320:            Child_Configure.btnLowS6_Byp.Text = Alarm_btn_Active
6330:            Child_Configure.btnLowS6_Byp.BackColor = System.Drawing.Color.Lime
6340:        End If
6350:        If Not Alarm_Status(7, 1, 0) Then
6360:            Child_Configure.btnLowS7_Byp.Text = Alarm_btn_Bypassed
6370:            Child_Configure.btnLowS7_Byp.BackColor = System.Drawing.Color.Red
6380:        Else
6390:            Child_Configure.btnLowS7_Byp.Text = Alarm_btn_Active
6400:            Child_Configure.btnLowS7_Byp.BackColor = System.Drawing.Color.Lime
6410:        End If
6420:        If Not Alarm_Status(8, 1, 0) Then
6430:            Child_Configure.btnLowS8_Byp.Text = Alarm_btn_Bypassed
6440:            Child_Configure.btnLowS8_Byp.BackColor = System.Drawing.Color.Red
6450:        Else
6460:            Child_Configure.btnLowS8_Byp.Text = Alarm_btn_Active
6470:            Child_Configure.btnLowS8_Byp.BackColor = System.Drawing.Color.Lime
6480:        End If
6490:        If Not Alarm_Status(9, 1, 0) Then
6500:            Child_Configure.btnLowS9_Byp.Text = Alarm_btn_Bypassed
6510:            Child_Configure.btnLowS9_Byp.BackColor = System.Drawing.Color.Red
6520:        Else
6530:            Child_Configure.btnLowS9_Byp.Text = Alarm_btn_Active
6540:            Child_Configure.btnLowS9_Byp.BackColor = System.Drawing.Color.Lime
6550:        End If

6560:        If Not Alarm_Status(5, 1, 1) Then
6570:            Child_Configure.btnLowS_Stop_CH59.Text = Alarm_btn_Immediate
6580:            Child_Configure.btnLowS_Stop_CH59.BackColor = System.Drawing.Color.Red
6590:        Else
6600:            Child_Configure.btnLowS_Stop_CH59.Text = Alarm_btn_Top
6610:            Child_Configure.btnLowS_Stop_CH59.BackColor = System.Drawing.Color.Yellow
6620:        End If
6630:    End If


6700:    If Not Alarm_Status(0, 0, 0) Then
6710:        Child_Configure.btnRev0_Byp.Text = Alarm_btn_Bypassed
6720:        Child_Configure.btnRev0_Byp.BackColor = System.Drawing.Color.Red
6730:    Else
6740:        Child_Configure.btnRev0_Byp.Text = Alarm_btn_Active
6750:        Child_Configure.btnRev0_Byp.BackColor = System.Drawing.Color.Lime
6760:    End If
6770:    If Not Alarm_Status(1, 0, 0) Then
6780:        Child_Configure.btnRev1_Byp.Text = Alarm_btn_Bypassed
6790:        Child_Configure.btnRev1_Byp.BackColor = System.Drawing.Color.Red
6800:    Else
6810:        Child_Configure.btnRev1_Byp.Text = Alarm_btn_Active
6820:        Child_Configure.btnRev1_Byp.BackColor = System.Drawing.Color.Lime
6830:    End If
6840:    If Not Alarm_Status(2, 0, 0) Then
6850:        Child_Configure.btnRev2_Byp.Text = Alarm_btn_Bypassed
6860:        Child_Configure.btnRev2_Byp.BackColor = System.Drawing.Color.Red
6870:    Else
6880:        Child_Configure.btnRev2_Byp.Text = Alarm_btn_Active
6890:        Child_Configure.btnRev2_Byp.BackColor = System.Drawing.Color.Lime
6900:    End If
6910:    If Not Alarm_Status(3, 0, 0) Then
6920:        Child_Configure.btnRev3_Byp.Text = Alarm_btn_Bypassed
6930:        Child_Configure.btnRev3_Byp.BackColor = System.Drawing.Color.Red
6940:    Else
6950:        Child_Configure.btnRev3_Byp.Text = Alarm_btn_Active
6960:        Child_Configure.btnRev3_Byp.BackColor = System.Drawing.Color.Lime
6970:    End If
6980:    If Not Alarm_Status(4, 0, 0) Then
6990:        Child_Configure.btnRev4_Byp.Text = Alarm_btn_Bypassed
7000:        Child_Configure.btnRev4_Byp.BackColor = System.Drawing.Color.Red
7010:    Else
7020:        Child_Configure.btnRev4_Byp.Text = Alarm_btn_Active
7030:        Child_Configure.btnRev4_Byp.BackColor = System.Drawing.Color.Lime
7040:    End If
7050:    If Not Alarm_Status(0, 0, 1) Then
7060:        Child_Configure.btnReverse_Stop.Text = Alarm_btn_Immediate
7070:        Child_Configure.btnReverse_Stop.BackColor = System.Drawing.Color.Red
7080:    Else
7090:        Child_Configure.btnReverse_Stop.Text = Alarm_btn_Top
7100:        Child_Configure.btnReverse_Stop.BackColor = System.Drawing.Color.Yellow
7110:    End If

7200:    If iNum_Channels > 4 Then
7210:        If Not Alarm_Status(5, 0, 0) Then
7220:            Child_Configure.btnRev5_Byp.Text = Alarm_btn_Bypassed
7230:            Child_Configure.btnRev5_Byp.BackColor = System.Drawing.Color.Red
7240:        Else
7250:            Child_Configure.btnRev5_Byp.Text = Alarm_btn_Active
7260:            Child_Configure.btnRev5_Byp.BackColor = System.Drawing.Color.Lime
7270:        End If
7280:        If Not Alarm_Status(6, 0, 0) Then
7290:            Child_Configure.btnRev6_Byp.Text = Alarm_btn_Bypassed
7300:            Child_Configure.btnRev6_Byp.BackColor = System.Drawing.Color.Red
7310:        Else
7320:            Child_Configure.btnRev6_Byp.Text = Alarm_btn_Active
7330:            Child_Configure.btnRev6_Byp.BackColor = System.Drawing.Color.Lime
7340:        End If
7350:        If Not Alarm_Status(7, 0, 0) Then
7360:            Child_Configure.btnRev7_Byp.Text = Alarm_btn_Bypassed
7370:            Child_Configure.btnRev7_Byp.BackColor = System.Drawing.Color.Red
7380:        Else
7390:            Child_Configure.btnRev7_Byp.Text = Alarm_btn_Active
7400:            Child_Configure.btnRev7_Byp.BackColor = System.Drawing.Color.Lime
7410:        End If
7420:        If Not Alarm_Status(8, 0, 0) Then
7430:            Child_Configure.btnRev8_Byp.Text = Alarm_btn_Bypassed
7440:            Child_Configure.btnRev8_Byp.BackColor = System.Drawing.Color.Red
7450:        Else
7460:            Child_Configure.btnRev8_Byp.Text = Alarm_btn_Active
7470:            Child_Configure.btnRev8_Byp.BackColor = System.Drawing.Color.Lime
7480:        End If
7490:        If Not Alarm_Status(9, 0, 0) Then
7500:            Child_Configure.btnRev9_Byp.Text = Alarm_btn_Bypassed
7510:            Child_Configure.btnRev9_Byp.BackColor = System.Drawing.Color.Red
7520:        Else
7530:            Child_Configure.btnRev9_Byp.Text = Alarm_btn_Active
7540:            Child_Configure.btnRev9_Byp.BackColor = System.Drawing.Color.Lime
7550:        End If

7560:        If Not Alarm_Status(5, 0, 1) Then
7570:            Child_Configure.btnReverse_Stop_CH59.Text = Alarm_btn_Immediate
7580:            Child_Configure.btnReverse_Stop_CH59.BackColor = System.Drawing.Color.Red
7590:        Else
7600:            Child_Configure.btnReverse_Stop_CH59.Text = Alarm_btn_Top
7610:            Child_Configure.btnReverse_Stop_CH59.BackColor = System.Drawing.Color.Yellow
7620:        End If
7630:    End If

7700:    If Not Alarm_Status(0, 3, 8) Then
7710:        Child_Configure.btnHighEnv0_Byp.Text = Alarm_btn_Bypassed
7720:        Child_Configure.btnHighEnv0_Byp.BackColor = System.Drawing.Color.Red
7730:    Else
7740:        Child_Configure.btnHighEnv0_Byp.Text = Alarm_btn_Active
7750:        Child_Configure.btnHighEnv0_Byp.BackColor = System.Drawing.Color.Lime
7760:    End If
7770:    If Not Alarm_Status(1, 3, 8) Then
7780:        Child_Configure.btnHighEnv1_Byp.Text = Alarm_btn_Bypassed
7790:        Child_Configure.btnHighEnv1_Byp.BackColor = System.Drawing.Color.Red
7800:    Else
7810:        Child_Configure.btnHighEnv1_Byp.Text = Alarm_btn_Active
7820:        Child_Configure.btnHighEnv1_Byp.BackColor = System.Drawing.Color.Lime
7830:    End If
7840:    If Not Alarm_Status(2, 3, 8) Then
7850:        Child_Configure.btnHighEnv2_Byp.Text = Alarm_btn_Bypassed
7860:        Child_Configure.btnHighEnv2_Byp.BackColor = System.Drawing.Color.Red
7870:    Else
7880:        Child_Configure.btnHighEnv2_Byp.Text = Alarm_btn_Active
7890:        Child_Configure.btnHighEnv2_Byp.BackColor = System.Drawing.Color.Lime
7900:    End If
7910:    If Not Alarm_Status(3, 3, 8) Then
7920:        Child_Configure.btnHighEnv3_Byp.Text = Alarm_btn_Bypassed
7930:        Child_Configure.btnHighEnv3_Byp.BackColor = System.Drawing.Color.Red
7940:    Else
7950:        Child_Configure.btnHighEnv3_Byp.Text = Alarm_btn_Active
7960:        Child_Configure.btnHighEnv3_Byp.BackColor = System.Drawing.Color.Lime
7970:    End If
7980:    If Not Alarm_Status(4, 3, 8) Then
7990:        Child_Configure.btnHighEnv4_Byp.Text = Alarm_btn_Bypassed
8000:        Child_Configure.btnHighEnv4_Byp.BackColor = System.Drawing.Color.Red
8010:    Else
8020:        Child_Configure.btnHighEnv4_Byp.Text = Alarm_btn_Active
8030:        Child_Configure.btnHighEnv4_Byp.BackColor = System.Drawing.Color.Lime
8040:    End If
8050:    If Not Alarm_Status(0, 3, 9) Then
8060:        Child_Configure.btnHighEnv_Stop.Text = Alarm_btn_Immediate
8070:        Child_Configure.btnHighEnv_Stop.BackColor = System.Drawing.Color.Red
8080:    Else
8090:        Child_Configure.btnHighEnv_Stop.Text = Alarm_btn_Top
8100:        Child_Configure.btnHighEnv_Stop.BackColor = System.Drawing.Color.Yellow
8110:    End If

8200:    If iNum_Channels > 4 Then
8210:        If Not Alarm_Status(5, 3, 8) Then
8220:            Child_Configure.btnHighEnv5_Byp.Text = Alarm_btn_Bypassed
8230:            Child_Configure.btnHighEnv5_Byp.BackColor = System.Drawing.Color.Red
8240:        Else
8250:            Child_Configure.btnHighEnv5_Byp.Text = Alarm_btn_Active
8260:            Child_Configure.btnHighEnv5_Byp.BackColor = System.Drawing.Color.Lime
8270:        End If
8280:        If Not Alarm_Status(6, 3, 8) Then
8290:            Child_Configure.btnHighEnv6_Byp.Text = Alarm_btn_Bypassed
8300:            Child_Configure.btnHighEnv6_Byp.BackColor = System.Drawing.Color.Red
8310:        Else
8320:            Child_Configure.btnHighEnv6_Byp.Text = Alarm_btn_Active
8330:            Child_Configure.btnHighEnv6_Byp.BackColor = System.Drawing.Color.Lime
8340:        End If
8350:        If Not Alarm_Status(7, 3, 8) Then
8360:            Child_Configure.btnHighEnv7_Byp.Text = Alarm_btn_Bypassed
8370:            Child_Configure.btnHighEnv7_Byp.BackColor = System.Drawing.Color.Red
8380:        Else
8390:            Child_Configure.btnHighEnv7_Byp.Text = Alarm_btn_Active
8400:            Child_Configure.btnHighEnv7_Byp.BackColor = System.Drawing.Color.Lime
8410:        End If
8420:        If Not Alarm_Status(8, 3, 8) Then
8430:            Child_Configure.btnHighEnv8_Byp.Text = Alarm_btn_Bypassed
8440:            Child_Configure.btnHighEnv8_Byp.BackColor = System.Drawing.Color.Red
8450:        Else
8460:            Child_Configure.btnHighEnv8_Byp.Text = Alarm_btn_Active
8470:            Child_Configure.btnHighEnv8_Byp.BackColor = System.Drawing.Color.Lime
8480:        End If
8490:        If Not Alarm_Status(9, 3, 8) Then
8500:            Child_Configure.btnHighEnv9_Byp.Text = Alarm_btn_Bypassed
8510:            Child_Configure.btnHighEnv9_Byp.BackColor = System.Drawing.Color.Red
8520:        Else
8530:            Child_Configure.btnHighEnv9_Byp.Text = Alarm_btn_Active
8540:            Child_Configure.btnHighEnv9_Byp.BackColor = System.Drawing.Color.Lime
8550:        End If
8560:        If Not Alarm_Status(5, 3, 9) Then
8570:            Child_Configure.btnHighEnv_Stop_CH59.Text = Alarm_btn_Immediate
8580:            Child_Configure.btnHighEnv_Stop_CH59.BackColor = System.Drawing.Color.Red
8590:        Else
8600:            Child_Configure.btnHighEnv_Stop_CH59.Text = Alarm_btn_Top
8610:            Child_Configure.btnHighEnv_Stop_CH59.BackColor = System.Drawing.Color.Yellow
8620:        End If
8630:    End If


8700:    If Not Alarm_Status(0, 3, 0) Then
8710:        Child_Configure.btnLowEnv0_Byp.Text = Alarm_btn_Bypassed
8720:        Child_Configure.btnLowEnv0_Byp.BackColor = System.Drawing.Color.Red
8730:    Else
8740:        Child_Configure.btnLowEnv0_Byp.Text = Alarm_btn_Active
8750:        Child_Configure.btnLowEnv0_Byp.BackColor = System.Drawing.Color.Lime
8760:    End If
8770:    If Not Alarm_Status(1, 3, 0) Then
8780:        Child_Configure.btnLowEnv1_Byp.Text = Alarm_btn_Bypassed
8790:        Child_Configure.btnLowEnv1_Byp.BackColor = System.Drawing.Color.Red
8800:    Else
8810:        Child_Configure.btnLowEnv1_Byp.Text = Alarm_btn_Active
8820:        Child_Configure.btnLowEnv1_Byp.BackColor = System.Drawing.Color.Lime
8830:    End If
8840:    If Not Alarm_Status(2, 3, 0) Then
8850:        Child_Configure.btnLowEnv2_Byp.Text = Alarm_btn_Bypassed
8860:        Child_Configure.btnLowEnv2_Byp.BackColor = System.Drawing.Color.Red
8870:    Else
8880:        Child_Configure.btnLowEnv2_Byp.Text = Alarm_btn_Active
8890:        Child_Configure.btnLowEnv2_Byp.BackColor = System.Drawing.Color.Lime
8900:    End If
8910:    If Not Alarm_Status(3, 3, 0) Then
8920:        Child_Configure.btnLowEnv3_Byp.Text = Alarm_btn_Bypassed
8930:        Child_Configure.btnLowEnv3_Byp.BackColor = System.Drawing.Color.Red
8940:    Else
8950:        Child_Configure.btnLowEnv3_Byp.Text = Alarm_btn_Active
8960:        Child_Configure.btnLowEnv3_Byp.BackColor = System.Drawing.Color.Lime
8970:    End If
8980:    If Not Alarm_Status(4, 3, 0) Then
8990:        Child_Configure.btnLowEnv4_Byp.Text = Alarm_btn_Bypassed
9000:        Child_Configure.btnLowEnv4_Byp.BackColor = System.Drawing.Color.Red
9010:    Else
9020:        Child_Configure.btnLowEnv4_Byp.Text = Alarm_btn_Active
9030:        Child_Configure.btnLowEnv4_Byp.BackColor = System.Drawing.Color.Lime
9040:    End If
9050:    If Not Alarm_Status(0, 3, 1) Then
9060:        Child_Configure.btnLowEnv_Stop.Text = Alarm_btn_Immediate
9070:        Child_Configure.btnLowEnv_Stop.BackColor = System.Drawing.Color.Red
9080:    Else
9090:        Child_Configure.btnLowEnv_Stop.Text = Alarm_btn_Top
9100:        Child_Configure.btnLowEnv_Stop.BackColor = System.Drawing.Color.Yellow
9110:    End If

9200:    If iNum_Channels > 4 Then
9210:        If Not Alarm_Status(5, 3, 0) Then
9220:            Child_Configure.btnLowEnv5_Byp.Text = Alarm_btn_Bypassed
9230:            Child_Configure.btnLowEnv5_Byp.BackColor = System.Drawing.Color.Red
9240:        Else
9250:            Child_Configure.btnLowEnv5_Byp.Text = Alarm_btn_Active
9260:            Child_Configure.btnLowEnv5_Byp.BackColor = System.Drawing.Color.Lime
9270:        End If
9280:        If Not Alarm_Status(6, 3, 0) Then
9290:            Child_Configure.btnLowEnv6_Byp.Text = Alarm_btn_Bypassed
9300:            Child_Configure.btnLowEnv6_Byp.BackColor = System.Drawing.Color.Red
9310:        Else
9320:            Child_Configure.btnLowEnv6_Byp.Text = Alarm_btn_Active
9330:            Child_Configure.btnLowEnv6_Byp.BackColor = System.Drawing.Color.Lime
9340:        End If
9350:        If Not Alarm_Status(7, 3, 0) Then
9360:            Child_Configure.btnLowEnv7_Byp.Text = Alarm_btn_Bypassed
9370:            Child_Configure.btnLowEnv7_Byp.BackColor = System.Drawing.Color.Red
9380:        Else
9390:            Child_Configure.btnLowEnv7_Byp.Text = Alarm_btn_Active
9400:            Child_Configure.btnLowEnv7_Byp.BackColor = System.Drawing.Color.Lime
9410:        End If
9420:        If Not Alarm_Status(8, 3, 0) Then
9430:            Child_Configure.btnLowEnv8_Byp.Text = Alarm_btn_Bypassed
9440:            Child_Configure.btnLowEnv8_Byp.BackColor = System.Drawing.Color.Red
9450:        Else
9460:            Child_Configure.btnLowEnv8_Byp.Text = Alarm_btn_Active
9470:            Child_Configure.btnLowEnv8_Byp.BackColor = System.Drawing.Color.Lime
9480:        End If
9490:        If Not Alarm_Status(9, 3, 0) Then
9500:            Child_Configure.btnLowEnv9_Byp.Text = Alarm_btn_Bypassed
9510:            Child_Configure.btnLowEnv9_Byp.BackColor = System.Drawing.Color.Red
9520:        Else
9530:            Child_Configure.btnLowEnv9_Byp.Text = Alarm_btn_Active
9540:            Child_Configure.btnLowEnv9_Byp.BackColor = System.Drawing.Color.Lime
9550:        End If

9560:        If Not Alarm_Status(5, 3, 1) Then
9570:            Child_Configure.btnLowEnv_Stop_CH59.Text = Alarm_btn_Immediate
9580:            Child_Configure.btnLowEnv_Stop_CH59.BackColor = System.Drawing.Color.Red
9590:        Else
9600:            Child_Configure.btnLowEnv_Stop_CH59.Text = Alarm_btn_Top
9610:            Child_Configure.btnLowEnv_Stop_CH59.BackColor = System.Drawing.Color.Yellow
9620:        End If
9630:    End If


    End Sub

End Class
