Option Compare Text

''' <summary>
''' Holds the display texts of the device types, the routine that turns a bus code into a device
''' object, and small string and number helpers. Option Compare Text applies to this whole file, so
''' every string comparison and every Select Case on strings here ignores letter case.
''' </summary>
Module Modul_OBDAVIO
    'Gerätenamenstext für einzelne Komponenten'
    Public Const _pak As String = "PAK"
    ''' <summary>
    ''' The texts here carry no trailing colon, while the names this module writes into s_name as
    ''' literals end in one, such as "ISW4100:". Constants handed straight to constructors, such as
    ''' _FFL2200 or _IVW9010, therefore arrive without a colon. These are Const members, so callers
    ''' compile the text in, and a change here reaches other assemblies only when they are rebuilt.
    ''' </summary>
    Public Const _AVC11 As String = "AVC11, VPAK"
    ''' <summary>
    ''' The group "2" branch for code "270" writes "AVC12, VPAK:" as its own literal instead of
    ''' reading this constant, so editing this text does not change that name.
    ''' </summary>
    Public Const _AVC12 As String = "AVC12, VPAK"
    Public Const _ASI11000 As String = "ASI11000"
    Public Const _ASI11010 As String = "ASI11010" 'HK-TV 15/2011
    Public Const _ASI21000 As String = "ASI21000" 'HK-TV 15/2011
    Public Const _AMI11100 As String = "AMI11100" 'HK-TV 15/2011
    Public Const _AMI11110 As String = "AMI11110" 'HK-TV 15/2011
    ''' <summary>
    ''' Spacing inside the texts is not uniform: _PDS and _PES have a space after the comma, while
    ''' _AVD_VPDS, _AVE_VPES and _AVU_VPUK do not. Code that compares display names must match the
    ''' exact spacing, because Option Compare Text does not make a missing space match.
    ''' </summary>
    Public Const _PDS As String = "PDS, ASD"
    Public Const _PES As String = "PES, ASE"
    Public Const _PUK As String = "PUK"
    Public Const _PUK_DSP As String = "PUK-DSP"
    Public Const _TCU2 As String = "TCU2"
    Public Const _AVD_VPDS As String = "AVD,VPDS"
    Public Const _AVE_VPES As String = "AVE,VPES"
    Public Const _AVU_VPUK As String = "AVU,VPUK"
    Public Const _AD1 As String = "AD1"
    Public Const _AD2 As String = "AD2"
    Public Const _AD3 As String = "AD3"
    Public Const _AMI11603 As String = "AMI11603"
    Public Const _AMI10901 As String = "AMI10901"
    Public Const _AMI10902 As String = "AMI10902"
    Public Const _AMI10903 As String = "AMI10903"
    Public Const _AMI10904 As String = "AMI10904"
    Public Const _AMI10911 As String = "AMI10911"
    Public Const _AMI10912 As String = "AMI10912"
    Public Const _AMI10913 As String = "AMI10913"
    Public Const _AMI10914 As String = "AMI10914"
    Public Const _AMI10100 As String = "AMI10100"
    Public Const _AMI10102 As String = "AMI10102"
    Public Const _AMI10105 As String = "AMI10105"
    Public Const _AMI50 As String = "AMI50"
    ''' <summary>
    ''' The identifier and the text differ here, and the text is what gets shown. The group "9"
    ''' branch for code "400" builds its afp10000 object without reading this constant.
    ''' </summary>
    Public Const _FDE As String = "AFP10000"
    Public Const _IMM1000 As String = "IMM1000"
    Public Const _IMM1100 As String = "IMM1100"
    Public Const _IMM1110 As String = "IMM1110"
    Public Const _IMM1300 As String = "IMM1300"
    Public Const _IMM1310 As String = "IMM1310"
    Public Const _IMM1500 As String = "IMM1500"
    Public Const _ISW4100 As String = "ISW4100"
    Public Const _IMM2100 As String = "IMM2100"
    Public Const _IMM2110 As String = "IMM2110"
    Public Const _IMM2300 As String = "IMM2300"
    Public Const _IMM2310 As String = "IMM2310"
    Public Const _IMM2500 As String = "IMM2500"
    Public Const _ISH1030 As String = "ISH1030"
    Public Const _ISH3030 As String = "ISH3030"
    Public Const _ISH3022 As String = "ISH3022"
    Public Const _ISH3130 As String = "ISH3130"
    Public Const _ISH3230 As String = "ISH3230"
    Public Const _ISW3030 As String = "ISW3030"
    Public Const _ISW3130 As String = "ISW3130"
    Public Const _ISW3230 As String = "ISW3230"
    Public Const _ISW3330 As String = "ISW3330"
    Public Const _IVH3222 As String = "IVH3222"
    ''' <summary>
    ''' The four _IVW22xx texts and the two _IVW301x texts add a suffix in brackets after the
    ''' number. A comparison against the bare number therefore does not match them.
    ''' </summary>
    Public Const _IVW2210 As String = "IVW2210 (Ecoos)"
    Public Const _IVW2211 As String = "IVW2211 (Ecoos)"
    Public Const _IVW2212 As String = "IVW2212 (Ecoos)"
    Public Const _IVW2210_GFA As String = "IVW2210-GFA (Ecoos)"
    Public Const _IVW2220 As String = "IVW2220 (Sky)"
    Public Const _IVW2221 As String = "IVW2221 (Sky)"
    Public Const _IVW3011 As String = "IVW3011 (Skyline plus)"
    Public Const _IVW3012 As String = "IVW3012 (Skyline plus)"
    Public Const _TC2000 As String = "TC2000"
    Public Const _TC20P As String = "TC20P"
    Public Const _TC20F As String = "TC20F"
    Public Const _TC20L As String = "TC20L"
    Public Const _TC20LS As String = "TC20LS"
    Public Const _TC40 As String = "TC40"
    Public Const _VTC40 As String = "VTC40"
    Public Const _VME As String = "VME"
    Public Const _VMH As String = "VMH"
    Public Const _VML As String = "VML"
    Public Const _VMF As String = "VMF"
    Public Const _ISW42x0 As String = "ISW42x0"
    Public Const _TTN_TTF As String = "TTN/TTF"
    Public Const _TTS30x As String = "TTS30x"
    Public Const _CAI2000 As String = "CAI2000"
    Public Const _CAI1000 As String = "CAI1000"
    Public Const _CAI1100 As String = "CAI1100"
    Public Const _CAI1200 As String = "CAI1200"
    Public Const _CAI2100 As String = "CAI2100"
    Public Const _CAI2200 As String = "CAI2200"
    Public Const _TRE2 As String = "TRE2"
    Public Const _TOER2_EB As String = "TOER2-EB"
    Public Const _FBA4100 As String = "FBA4100"
    Public Const _FAA1200 As String = "FAA1200"
    Public Const _FFL1000 As String = "FFL1000"
    Public Const _BRE2_SG As String = "BRE2-SG"
    Public Const _BRE2_EB As String = "BRE2-EB"
    Public Const _VSW As String = "VSW"
    Public Const _FVU1401_Master As String = "FVU1401-Master"
    Public Const _FVU1401_Slave As String = "FVU1401-Slave"
    Public Const _FVU1210 As String = "FVU1210"
    Public Const _FIS1100 As String = "FIS1100"
    Public Const _FBS1100 As String = "FBS1100"
    Public Const _TKI As String = "TKI"
    Public Const _FBI6100 As String = "FBI6100"
    Public Const _FBI6101 As String = "FBI6101"
    Public Const _FBI6110 As String = "FBI6110"
    Public Const _FBI4410 As String = "FBI4410"
    Public Const _FVM1000 As String = "FVM1000"
    Public Const _FBO1100 As String = "FBO1100"
    ''' <summary>
    ''' The "Typ" texts extend _FBO1100 and _FBO1110 with a space and a number. The group "7"
    ''' branches for "800" and "880" set the plain literals "FBO1100:" and "FBO1110:" instead of
    ''' these texts.
    ''' </summary>
    Public Const _FBO1100_Typ_4 As String = "FBO1100 Typ 4"
    Public Const _FBO1100_Typ_16 As String = "FBO1100 Typ 16"
    Public Const _FBO1100_Typ_32 As String = "FBO1100 Typ 32"
    Public Const _FBO1100_Typ_64 As String = "FBO1100 Typ 64"
    Public Const _FBO1200 As String = "FBO1200"
    Public Const _FBO1110 As String = "FBO1110"
    Public Const _FBO1110_Typ_4 As String = "FBO1110 Typ 4"
    Public Const _FBO1110_Typ_16 As String = "FBO1110 Typ 16"
    Public Const _FBO1110_Typ_32 As String = "FBO1110 Typ 32"
    Public Const _FBO1110_Typ_64 As String = "FBO1110 Typ 64"
    Public Const _FBO1210 As String = "FBO1210"
    Public Const _FBS1105 As String = "FBS1105"
    Public Const _FVU1200 As String = "FVU1200"
    Public Const _FIL1101 As String = "FIL1101"
    Public Const _FBI4200_0600 As String = "FBI4200-0600"
    Public Const _FBC2000 As String = "FBC2000"
    Public Const _FBC3000 As String = "FBC3000"
    Public Const _FBC3010 As String = "FBC3010"
    Public Const _FBI4500 As String = "FBI4500"
    Public Const _AMI11400 As String = "AMI11400"
    Public Const _PFSXX As String = "PFSXX"
    Public Const _PFCXX As String = "PFCXX"
    Public Const _PUD700 As String = "PUD700"
    Public Const _AMI10410 As String = "AMI10410"
    Public Const _PSG_VBVS05 As String = "PSG/VBVS05"
    Public Const _BVS20 As String = "BVS20"
    Public Const _BVS30 As String = "BVS30"
    Public Const _BVS100 As String = "BVS100"
    Public Const _NBV3210 As String = "NBV3210"
    Public Const _VBVS30 As String = "VBVS30"
    Public Const _BSG2 As String = "BSG2"
    Public Const _iPAKL As String = "iPAKL"
    Public Const _tPAKL As String = "tPAKL"
    Public Const _iPDS As String = "iPDS"
    Public Const _tPDS As String = "tPDS"
    Public Const _iPES As String = "iPES"
    Public Const _tPES As String = "tPES"
    Public Const _iLeser As String = "iLeser"
    Public Const _tLeser As String = "tLeser"
    Public Const _cPAKL As String = "cPAKL"
    Public Const _codelock12 As String = "codelock12"
    Public Const _tLeser_M As String = "tLeser-M"
    Public Const _tPAKL_M As String = "tPAKL-M"
    Public Const _AMI11200 As String = "AMI11200"
    Public Const _AMI12300 As String = "AMI12300"
    Public Const _CSCHLOSS As String = "cSchloss"
    Public Const _DCS263111 As String = "DCS263111"
    Public Const _ACodelock As String = "A-Codelock"
    Public Const _IVX9001 As String = "IVW9030"
    ''' <summary>
    ''' _PxT joins the texts of _PDT and _PET with a comma and a space. It is a separate literal, so
    ''' changing _PDT or _PET leaves it as it is.
    ''' </summary>
    Public Const _PxT As String = "PDT, PET/04"
    Public Const _PDT As String = "PDT/04"
    Public Const _PET As String = "PET/04"
    Public Const _FAA1250 As String = "FAA1250"
    Public Const _FBI6119 As String = "FBI6119"
    Public Const _FBI6121 As String = "FBI6121"
    Public Const _FBI6122 As String = "FBI6122"
    Public Const _FBI6131 As String = "FBI6131"
    Public Const _FBI6125 As String = "FBI6125"
    Public Const _CAE1001 As String = "CAE1001"
    Public Const _CAE1002 As String = "CAE1002"
    Public Const _CAE1003 As String = "CAE1003"
    Public Const _CAE2001 As String = "CAE2001"
    Public Const _CAE2002 As String = "CAE2002"
    Public Const _CAE2003 As String = "CAE2003"
    Public Const _ASX13001 As String = "ASX13001"
    Public Const _ASX13002 As String = "ASX13002"
    Public Const _ASX13003 As String = "ASX13003"
    Public Const _ASX13004 As String = "ASX13004"
    Public Const _ASX13005 As String = "ASX13005"
    Public Const _ASX13006 As String = "ASX13006"
    Public Const _IVW9010 As String = "IVW9010"
    Public Const _IVW9011 As String = "IVW9011"
    Public Const _IVW9110 As String = "IVW9110"
    ''' <summary>
    ''' The text ends in "x" while the identifier ends in 0, and the same holds for _IVW5210. A
    ''' lookup by display text has to use the x form.
    ''' </summary>
    Public Const _IVW5110 As String = "IVW511x"
    Public Const _ISW5010 As String = "ISW5010"
    Public Const _FFL2200 As String = "FFL2200"
    Public Const _IVH4222 As String = "IVH4222"
    Public Const _FBI1210 As String = "FBI1210"
    Public Const _TCKE As String = "TCKE"
    ''' <summary>
    ''' _PETalt and _PDTalt hold the short forms of _PET and _PDT, without the "/04" ending.
    ''' </summary>
    Public Const _PETalt As String = "PET"
    Public Const _PDTalt As String = "PDT"
    ''' <summary>
    ''' _PUKerw has the same text as _PUK, so entries named from these two constants cannot be told
    ''' apart by their display text.
    ''' </summary>
    Public Const _PUKerw As String = "PUK"
    Public Const _IVE70 As String = "IVE70"
    Public Const _VSW05 As String = "VSW05"
    Public Const _HBA30 As String = "HBA30"
    Public Const _BLM30 As String = "BLM30"
    Public Const _ADX5 As String = "ADX5"
    Public Const _AMI10610 As String = "AMI10610"
    Public Const _AMI10500 As String = "AMI10500"
    Public Const _AMI10700 As String = "AMI10700"
    Public Const _AMI10800 As String = "AMI10800"
    Public Const _AMI11000 As String = "AMI11000"
    Public Const _AMI11300 As String = "AMI11300"
    Public Const _IVW5210 As String = "IVW521x"
    Public Const _ASI31000 As String = "ASI31000"
    Public Const _NVV1000 As String = "NVV1000"
    ''' <summary>
    ''' These two texts add a space and a two-word suffix after the number, which the other FBI
    ''' texts do not have.
    ''' </summary>
    Public Const _FBI6123 As String = "FBI6123 IP Basic"
    Public Const _FBI6124 As String = "FBI6124 IP Comfort"

    'ab HK_TV 39/2005 (AVA10103)'
    Public Const _PESProVideo As String = "AVA6xxxxx"
    ''' <summary>
    ''' The x characters are ordinary letters in these texts. Nothing in this module treats them as
    ''' placeholders or matches them as a pattern.
    ''' </summary>
    Public Const _PESProAudio As String = "ASA1xxxxx"
    Public Const _PESPro As String = "AxAxxxxxx"
    Public Const _PESProV2D As String = "AVA1xxxxx"

    Public Const _PET2 As String = "AEA"
    ''' <summary>
    ''' As with _FDE, the identifier and the text differ, and the text holds the ASI number.
    ''' </summary>
    Public Const _TCU4 As String = "ASI12000"  'HK-TV 39/2007 (ASI12000)'
    Public Const _ISW5020 As String = "ISW5020" 'HK_TV 5/2009
    ''' <summary>
    ''' The text begins with ISW5031 and keeps ISW5030 in brackets, so it is not the number in the
    ''' identifier.
    ''' </summary>
    Public Const _ISW5030 As String = "ISW5031 (ISW5030)"
    Public Const _NBV2600 As String = "NBV2600"
    Public Const _ISW5033 As String = "ISW5033"
    Public Const _ISW6031 As String = "ISW6031"
    Public Const _ISW6010 As String = "ISW6010"
    Public Const _IVH7510 As String = "IVH7510"
    Public Const _IVW7510 As String = "IVW7510"
    Public Const _ISH7010 As String = "ISH7010"
    Public Const _ISW7010 As String = "ISW7010"
    Public Const _ISW7020 As String = "ISW7020"
    Public Const _ISW7030 As String = "ISW7030"
    Public Const _IVW7520 As String = "IVW7520"
    Public Const _IVW6511 As String = "IVW6511"
    Public Const _FBI6126 As String = "FBI6126"
    Public Const _SmartStick As String = "SmartStick"

    ''' <summary>
    ''' Maps one bus device to a project object. art picks the type group and Kennung the
    ''' three-character code within it. The same code can mean different devices in different
    ''' groups: "800" builds an IvhDevice under "0" but an ecoos under "1". Because of Option
    ''' Compare Text, "1e8" is handled like "1E8". A combination that is not listed leaves
    ''' geraeteliste and the device untouched, and erkannt is not set.
    ''' </summary>
    Sub Geraet_identifizieren(ByVal Kennung As String, ByVal art As Char, ByVal device As obdavio_device, ByVal project As obdavio_project, ByVal fw_version As String)

        ' serial is read once up front and is the list key in every branch, both for removing the
        ' old entry and for adding the new one.
        Dim serial As String = device.serialnumber
        ' art is copied into art_, and only the copy is tested. Neither is changed later, so the
        ' group chosen at the start holds for the whole call.
        Dim art_ As Char = art
        ' art_ is a Char compared against one-character String literals, so it is widened to a
        ' String for the comparison. Under Option Compare Text, a lowercase "a" or "b" therefore
        ' selects group "A" or "B". No Case Else exists at this level or inside any group, so an
        ' art value outside "0" to "7", "9", "A" and "B" passes through with nothing done.
        Select Case art_
            Case "0"
                ' Codes repeat across groups. "800" appears in groups "0", "1" and "7", and "C00"
                ' in groups "0", "2", "6" and "A". Only the group decides which branch runs, so a
                ' code has meaning only together with art.
                Select Case Kennung
                    ' The Ish3030Device variant numbers span groups "0" and "1" and don't follow
                    ' code order: 000→0, 010→1, 001→2, 011→3, 003→4, 013→5, 015→6, 002→7.
                    Case "000"
                        ' The second argument is the variant number from the table above. It is
                        ' the only thing that differs among the eight Ish3030Device branches, and
                        ' none of them writes device.i_treenode.
                        Dim ish_30303 As New Ish3030Device(device, 0)
                        ' Every branch keeps the same order: remove the entry for serial, add the
                        ' new object under the same serial key, then set erkannt on that object.
                        ' Removing first frees the key, so the new object replaces the old entry
                        ' and the serial keeps exactly one entry.
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30303, serial)
                        ish_30303.erkannt = True

                    Case "001"
                        Dim ish_30323 As New Ish3030Device(device, 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30323, serial)
                        ish_30323.erkannt = True

                    Case "002"
                        Dim ish_30343 As New Ish3030Device(device, 7)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30343, serial)
                        ish_30343.erkannt = True

                    Case "003"
                        Dim ish_30363 As New Ish3030Device(device, 4)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30363, serial)
                        ish_30363.erkannt = True

                    Case "800"
                        ' The second argument picks the IvhDevice variant: "800" gives 0 and "900"
                        ' gives 1. Neither branch writes device.i_treenode.
                        Dim ivh_32221 As New IvhDevice(device, 0)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ivh_32221, serial)
                        ivh_32221.erkannt = True

                    Case "900"
                        Dim ivh_32222 As New IvhDevice(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ivh_32222, serial)
                        ivh_32222.erkannt = True

                    Case "B00"
                        ' "B00" is the only InjectionMoldingDevice code in group "0". It passes 1
                        ' as the second argument, while the "200" and "201" branch in group "1"
                        ' passes 2. Both pass 9 as the third argument.
                        Dim imm1000 As New InjectionMoldingDevice(device, 1, 9)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(imm1000, serial)
                        imm1000.erkannt = True

                    ' The vmx variants don't follow code order either: C01→0, C00→1, C02→2.
                    Case "C01"
                        ' The number in each local name does not match the variant passed: vmx_1
                        ' gets 0, vmx_2 gets 1 and vmx_3 gets 2.
                        Dim vmx_1 As New vmx(device, 0)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(vmx_1, serial)
                        vmx_1.erkannt = True
                    Case "C00"
                        Dim vmx_2 As New vmx(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(vmx_2, serial)
                        vmx_2.erkannt = True
                    Case "C02"
                        Dim vmx_3 As New vmx(device, 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(vmx_3, serial)
                        vmx_3.erkannt = True
                    ' "180" to "18F" are the only IndoorStation5x10 codes in group "0", with
                    ' variants 9 and 10. All other variants, 0 to 8 and 11 to 15, are built in
                    ' group "1".
                    Case "180", "181", "182", "183", "184", "185", "186", "187"
                        ' i_treenode is written to device before the object is built from it, so
                        ' the value is already in place when device is handed over. Other branches
                        ' use 1, 2 or 3 in the same way.
                        device.i_treenode = 0
                        ' Neither range here reads the last character of the code. So "186",
                        ' "187", "18E" and "18F" get no accessory suffix, unlike the group "1"
                        ' ranges that rename the device for those endings.
                        Dim isw_5x10 As New IndoorStation5x10(device, 9)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "188", "189", "18A", "18B", "18C", "18D", "18E", "18F"
                        device.i_treenode = 0
                        ' "188" to "18F" differ from "180" to "187" only in the variant number, 10
                        ' instead of 9.
                        Dim isw_5x10 As New IndoorStation5x10(device, 10)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True

                End Select

            Case "1"
                Select Case Kennung
                    Case "010"
                        ' Group "1" supplies Ish3030Device variants 1, 3, 5 and 6, and group "0"
                        ' supplies 0, 2, 4 and 7.
                        Dim ish_30313 As New Ish3030Device(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30313, serial)
                        ish_30313.erkannt = True

                    Case "011"
                        Dim ish_30333 As New Ish3030Device(device, 3)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30333, serial)
                        ish_30333.erkannt = True

                    Case "013"
                        Dim ish_30353 As New Ish3030Device(device, 5)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30353, serial)
                        ish_30353.erkannt = True

                    Case "015"
                        Dim ish_30373 As New Ish3030Device(device, 6)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ish_30373, serial)
                        ish_30373.erkannt = True

                    Case "194" 'IVX9001'
                        ' The dummy branches write different i_treenode values. They write 0 here
                        ' and for "1E8" to "1EA", 3 for "1B3" to "1B5" and for group "4" code
                        ' "000", and 2 for every dummy branch in groups "6", "7" and "9".
                        device.i_treenode = 0
                        ' The display text comes from the constant _IVX9001, whose value is
                        ' "IVW9030".
                        Dim no_treenode As New dummy(device, _IVX9001)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True
                    Case "400"
                        ' EepromDevice is built from device alone, so it receives no variant or
                        ' firmware value from this routine.
                        Dim iris_x00 As New EepromDevice(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(iris_x00, serial)
                        iris_x00.erkannt = True

                    Case "410"
                        ' &HFFF (4095) is passed as a fixed value here. Case "420" below passes
                        ' the firmware text read as hex instead.
                        Dim belsavex_is_x00 As New VideoConfigDevice(device, 1, &HFFF)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(belsavex_is_x00, serial)
                        belsavex_is_x00.erkannt = True

                    Case "420"
                        ' fw_version is read as hexadecimal through the "&H" prefix, so "1A" gives
                        ' 26 and "0312" gives 786. Text that is not a hex number makes CInt throw.
                        ' That happens before the Remove call, so the old entry stays in the list.
                        Dim cci_420 As New VideoConfigDevice(device, 2, CInt("&H" & fw_version))
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(cci_420, serial)
                        cci_420.erkannt = True

                    Case "200", "201"
                        ' Both codes build the same object. The check on Kennung below is the only
                        ' difference between them.
                        Dim isw4100 As New InjectionMoldingDevice(device, 2, 9)
                        ' Only "200" gets the fixed name "ISW4100:". "201" keeps the name the
                        ' constructor gave.
                        If Kennung = "200" Then
                            ' The literal ends in a colon, like the other names written in this
                            ' routine. _ISW4100 holds the same text without the colon.
                            isw4100.s_name = "ISW4100:"
                        End If
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw4100, serial)
                        isw4100.erkannt = True

                    Case "208"
                        ' "208" is the only code that builds caixxxx, and it always passes variant
                        ' 9.
                        Dim caixxxx_208 As New caixxxx(device, 9)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(caixxxx_208, serial)
                        caixxxx_208.erkannt = True

                    Case "280", "281"
                        'Jetzt nicht mehr: 1=vmh19440  
                        Dim tc40_ As New tc40(device, CInt(Kennung.Substring(2, 1)))
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tc40_, serial)
                        tc40_.erkannt = True

                    Case "800", "805" 'IVW2210'
                        ' fw_version must hold at least two characters, or Substring throws before
                        ' the list is changed. Only the first two are passed on, so "0312" gives
                        ' "03". The same holds for "807" and "80C".
                        Dim ishx4x1_ As New ecoos(device, fw_version.Substring(0, 2), "2210")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ishx4x1_, serial)
                        ishx4x1_.erkannt = True

                    Case "807" 'IVW2211'
                        ' The third argument is the type number as text: "2210" for "800" and
                        ' "805", "2211" here, and "2212" for "80C".
                        Dim ivw2211_ As New ecoos(device, fw_version.Substring(0, 2), "2211")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ivw2211_, serial)
                        ivw2211_.erkannt = True

                    Case "809" 'CAI2000'
                        ' "809" builds a Cai2000Device from device alone. It sits among the ecoos
                        ' codes, so the numeric order of the codes does not follow the device
                        ' type.
                        Dim cai2000_809 As New Cai2000Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(cai2000_809, serial)
                        cai2000_809.erkannt = True

                    Case "80C" 'IVW2212'
                        Dim ivw2212_ As New ecoos(device, fw_version.Substring(0, 2), "2212")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ivw2212_, serial)
                        ivw2212_.erkannt = True

                    Case "810" 'IVW2220'
                        ' The locals _IVW2220, _IVW2221, _IVW3011 and _IVW3012 share names with
                        ' module constants. Inside their Case block, the name refers to the new
                        ' object, not to the constant text.
                        Dim _IVW2220 As New sky(device, 2220)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_IVW2220, serial)
                        _IVW2220.erkannt = True

                    Case "815" 'IVW2221'
                        ' Here the type number is passed as the text "2221", while "810" passes
                        ' the number 2220. Which value sky ends up holding depends on the
                        ' parameter type of its constructor.
                        Dim _IVW2221 As New sky(device, "2221")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_IVW2221, serial)
                        _IVW2221.erkannt = True

                    Case "820" 'IVW3011'
                        ' skyline receives its type number as an integer: 3011 for "820" and 3012
                        ' for "830".
                        Dim _IVW3011 As New skyline(device, 3011)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_IVW3011, serial)
                        _IVW3011.erkannt = True
                    Case "830" 'IVW3012'
                        Dim _IVW3012 As New skyline(device, 3012)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_IVW3012, serial)
                        _IVW3012.erkannt = True

                    Case "1E8"
                        device.i_treenode = 0
                        ' The text passed here comes from a constant with no trailing colon, while
                        ' literal names such as "IVE70:" carry one. The same holds for "1EA" and
                        ' "1E9".
                        Dim no_treenode As New dummy(device, _IVW9010)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "1EA"
                        device.i_treenode = 0
                        ' "1EA" is listed before "1E9". Each Case value is distinct, so this order
                        ' has no effect on which branch runs.
                        Dim no_treenode As New dummy(device, _IVW9110)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "1E9"
                        device.i_treenode = 0
                        Dim no_treenode As New dummy(device, _IVW9011)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "1B3", "1B4", "1B5"
                        device.i_treenode = 3
                        ' Three codes share one dummy name and i_treenode value 3. The literal is
                        ' _IVE70 with a colon added.
                        Dim no_treenode As New dummy(device, "IVE70:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "020", "021", "022", "023", "024", "025", "026", "027", "030", "031", "032", "033", "034", "035", "036", "037"
                        device.i_treenode = 0   'Baustelle'
                        ' version starts at 0, so the "02" codes need no assignment. StartsWith is
                        ' a .NET method, not a VB operator, so Option Compare Text does not govern
                        ' it. The prefix is made of digits, so letter case plays no part here.
                        Dim version As Short = 0
                        ' "020" to "027" build variant 0 and "030" to "037" variant 1. "038" to
                        ' "03F" are listed separately below and build variant 2.
                        If Kennung.StartsWith("03") Then
                            version = 1
                        End If
                        ' This range and all ranges below, up to "C87", build the same
                        ' IndoorStation5x10 type, and only the variant number passed to the
                        ' constructor differs.
                        Dim isw5x10_020 As New IndoorStation5x10(device, version)
                        ' Only codes ending in 7 ("027" and "037") get _FFL2200 as schublade.
                        If Kennung.Substring(2, 1) = "7" Then
                            ' This range puts the accessory into schublade and leaves s_name
                            ' alone. The ranges from "070" onward do the reverse: they keep
                            ' schublade untouched and rename the device. Codes ending in 6 in this
                            ' range get neither.
                            isw5x10_020.schublade = _FFL2200
                        End If
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw5x10_020, serial)
                        isw5x10_020.erkannt = True
                    ' Unlike the neighbouring ranges, these branches and "068", "06F" and "060"
                    ' don't write device.i_treenode, so it keeps the value the device came in
                    ' with.
                    Case "028", "02B", "02F"
                        ' "028", "02B" and "02F" are the only codes listed from "028" to "02F".
                        ' "029", "02A" and "02C" to "02E" reach no branch.
                        Dim isw_5x10 As New IndoorStation5x10(device, 3)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "068", "06F"
                        ' In the "06x" codes, only "060", "068" and "06F" are listed, so the other
                        ' codes in that range reach no branch.
                        Dim isw_5x10 As New IndoorStation5x10(device, 4)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "060"
                        Dim isw_5x10 As New IndoorStation5x10(device, 5)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True

                    Case "038", "039", "03A", "03B", "03C", "03D", "03E", "03F" 'BSG4x00'
                        device.i_treenode = 0
                        ' All eight codes build variant 2 with no rename, because the last digit
                        ' is not read.
                        Dim isw_5x10 As New IndoorStation5x10(device, 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "070", "071", "072", "073", "074", "075", "076", "077" 'AZM, AZM-DSC'
                        device.i_treenode = 0
                        Dim isw_5x10 As New IndoorStation5x10(device, 6)
                        ' Within each eight-code range, the code ending in 6 adds "+SmartStick" to
                        ' the name and the code ending in 7 adds "+FFL2200". Replace acts on every
                        ' colon, so a name "XY:" becomes "XY+SmartStick:". A name without a colon
                        ' stays unchanged.
                        Select Case Kennung
                            Case "076"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "077"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "078", "079", "07A", "07B", "07C", "07D", "07E", "07F"
                        device.i_treenode = 0
                        ' "078" to "07F" build variant 11, next to variant 6 for "070" to "077".
                        Dim isw_5x10 As New IndoorStation5x10(device, 11)
                        ' Same naming rule as "070" to "077", but here the accessory codes end in
                        ' E and F.
                        Select Case Kennung
                            Case "07E"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "07F"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "080", "081", "082", "083", "084", "085", "086", "087" 'BSG4x00-DKI'
                        device.i_treenode = 0
                        ' This range renames nothing, so "086" and "087" keep the name the
                        ' constructor set. "08E" and "08F" in the next range are renamed.
                        Dim isw_5x10 As New IndoorStation5x10(device, 7)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "088", "089", "08A", "08B", "08C", "08D", "08E", "08F" 'BSG4x00-DKI'
                        device.i_treenode = 0
                        Dim isw_5x10 As New IndoorStation5x10(device, 8)
                        ' As in "078" to "07F", E adds "+SmartStick" and F adds "+FFL2200".
                        Select Case Kennung
                            Case "08E"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "08F"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                    Case "058", "059", "05A", "05B", "05C", "05D", "05E", "05F" 'AZM-DSC'
                        device.i_treenode = 0
                        ' "058" to "05F" build variant 12. The range is listed after the "08x"
                        ' ranges, but order among distinct Case values has no effect.
                        Dim isw_5x10 As New IndoorStation5x10(device, 12)
                        ' Same E and F naming rule as the ranges above.
                        Select Case Kennung
                            Case "05E"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "05F"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True

                    Case "C70", "C71", "C72", "C73", "C74", "C75", "C76", "C77" 'AZM-X'
                        device.i_treenode = 0
                        ' Variants 13 to 15 sit under codes that start with C. Group "2" uses
                        ' "C80" for a dcs263111 object, so "C80" here and there mean different
                        ' devices.
                        Dim isw_5x10 As New IndoorStation5x10(device, 13)
                        ' In the C-ranges the accessory codes end in 6 and 7 again, as in "070" to
                        ' "077".
                        Select Case Kennung
                            Case "C76"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "C77"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True

                    Case "C90", "C91", "C92", "C93", "C94", "C95", "C96", "C97" 'ASX-DSC'
                        device.i_treenode = 0
                        ' "C90" to "C97" build variant 14, and this range is listed between
                        ' variants 13 and 15.
                        Dim isw_5x10 As New IndoorStation5x10(device, 14)
                        Select Case Kennung
                            Case "C96"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "C97"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True

                    Case "C80", "C81", "C82", "C83", "C84", "C85", "C86", "C87" 'ASX-DKI'
                        device.i_treenode = 0
                        Dim isw_5x10 As New IndoorStation5x10(device, 15)
                        Select Case Kennung
                            Case "C86"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+SmartStick:")
                            Case "C87"
                                isw_5x10.s_name = isw_5x10.s_name.Replace(":", "+FFL2200:")
                        End Select
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(isw_5x10, serial)
                        isw_5x10.erkannt = True
                End Select
            Case "2"
                Select Case Kennung
                    Case "280"
                        ' In group "2", codes "280" and "270" both build variant 3 of
                        ' PakOutdoorStation. They differ only in the name that "270" sets, and
                        ' "400" builds variant 2.
                        Dim pak = New PakOutdoorStation(device, 3)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pak, serial)
                        pak.erkannt = True
                    Case "270"
                        Dim pak = New PakOutdoorStation(device, 3)
                        ' The literal is _AVC12 followed by a colon, written out instead of taken
                        ' from the constant.
                        pak.s_name = "AVC12, VPAK:"
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pak, serial)
                        pak.erkannt = True
                    Case "400"
                        Dim pak = New PakOutdoorStation(device, 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pak, serial)
                        pak.erkannt = True
                    Case "420" ' PxS'
                        ' This threshold uses the numeric device.fw_version, not the fw_version
                        ' text parameter. Below 2624, Exit Select leaves only the inner Select, so
                        ' the device stays as it was and erkannt is not set.
                        If device.fw_version < 2624 Then Exit Select
                        ' This builds variant 0 with the fixed name "PxS:", which replaces the
                        ' name the constructor set.
                        Dim pds_420 As New PdsStation(device, 0)
                        pds_420.s_name = "PxS:"
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pds_420, serial)
                        pds_420.erkannt = True
                    Case "430" ' VPxS'
                        ' Same rule as "420", with 2656 as the lowest accepted firmware.
                        If device.fw_version < 2656 Then Exit Select
                        Dim pds_430 As New VpdsStation(device)
                        ' String.Replace is a .NET method that compares exact characters, so
                        ' Option Compare Text does not affect it. Only an uppercase "PDS" in the
                        ' name is changed, and a name without it stays as it is.
                        pds_430.s_name = pds_430.s_name.Replace("PDS", "PxS")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pds_430, serial)
                        pds_430.erkannt = True
                    Case "501", "502", "503", "504", "505", "506"
                        ' Substring(2) takes the last digit, so "501" to "506" pass 1 to 6.
                        Dim asx1300x As New asx1300x(device, CInt(Kennung.Substring(2)))
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(asx1300x, serial)
                        asx1300x.erkannt = True
                    Case "C00", "C01", "C02", "C03", "C04", "C05", "C06"
                        ' The last character is the number of sides. "C03" adds three tcke3
                        ' children numbered 1 to 3, and "C00" adds none. sides is also stored in
                        ' o_stoarage, so it matches the child count.
                        Dim sides As Short = CInt(Kennung.Substring(2))
                        ' The two Boolean arguments are True and False here. "C09" passes the same
                        ' pair, and "D09" passes True and True.
                        Dim tcu_3 As New TcuDevice(device, True, False)
                        For iSide As Short = 1 To sides
                            ' Each tcke3 receives its parent and its side number. The children are
                            ' added to childs in side order: 1, 2, 3 and so on.
                            Dim tcke_ As New tcke3(tcu_3, iSide)
                            tcu_3.childs.Add(tcke_)
                        Next
                        ' sides is written after the loop. The field is spelled o_stoarage in the
                        ' code.
                        tcu_3.o_stoarage.sides = sides
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tcu_3, serial)
                        tcu_3.erkannt = True
                    Case "C20", "C21", "C22", "C23", "C24", "C25", "C26"
                        ' Same side rule as "C00" to "C06", here for Tcu4OutdoorStation: "C26"
                        ' builds six children.
                        Dim sides As Short = CInt(Kennung.Substring(2))
                        ' Tcu4OutdoorStation takes one Boolean, where TcuDevice takes two.
                        Dim tcu4_ As New Tcu4OutdoorStation(device, True)
                        For iSide As Short = 1 To sides
                            Dim tcke_ As New tcke3(tcu4_, iSide)
                            tcu4_.childs.Add(tcke_)
                        Next
                        tcu4_.o_stoarage.sides = sides
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tcu4_, serial)
                        tcu4_.erkannt = True

                    Case "C09"  'HK-TV 39/2008 BVP'
                        ' Unlike "C00" to "C06", no tcke3 children are built, and sides is set to
                        ' 0 directly. "D09" below does the same, with True as the third argument.
                        Dim bvp1 As New TcuDevice(device, True, False)
                        bvp1.o_stoarage.sides = 0
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(bvp1, serial)
                        bvp1.erkannt = True

                    Case "C80" ' DCS2 ACodelock'
                        ' This is the only dcs263111 branch, and it builds the object from device
                        ' alone.
                        Dim dcs263111_c80 As New dcs263111(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(dcs263111_c80, serial)
                        dcs263111_c80.erkannt = True

                    Case "D09" 'HK-TV 45/2013 BVPF'
                        Dim bvpf1 As New TcuDevice(device, True, True)
                        bvpf1.o_stoarage.sides = 0
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(bvpf1, serial)
                        bvpf1.erkannt = True


                    Case "D00", "D01", "D02", "D03" 'AMI11200'
                        ' The digit text and 1 are added as numbers, not joined as text. "D00"
                        ' passes 1 and "D03" passes 4.
                        Dim ami11200_d00 As New BellKeyModule(device, CInt(Kennung.Substring(2, 1) + 1), 0)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami11200_d00, serial)
                        ami11200_d00.erkannt = True
                    Case "D10", "D11", "D12", "D13" 'AMI12300'
                        ' Same arithmetic as "D00" to "D03": "D10" passes 1 and "D13" passes 4.
                        ' The last argument 1 sets these apart from the AMI11200 range.
                        Dim ami12300_d10 As New BellKeyModule(device, CInt(Kennung.Substring(2, 1) + 1), 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami12300_d10, serial)
                        ami12300_d10.erkannt = True
                    Case "D07" 'AMI-Modul 11603 / Codelock'
                        ' Ami11603Module here, and Ami11110Module for "D0A", are each built from
                        ' device alone and keep the names their constructors set.
                        Dim ami_11603_900 As New Ami11603Module(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami_11603_900, serial)
                        ami_11603_900.erkannt = True
                    Case "D0A" 'AMI11110'
                        Dim ami11110_820 As New Ami11110Module(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami11110_820, serial)
                        ami11110_820.erkannt = True

                    Case "480"
                        ' BelsavexAsDevice receives a display text and a variant: 1 for "480" and
                        ' 2 for "4C0". "4A0", listed between them, builds a tkasi with its own
                        ' text.
                        Dim belsavex_as_480 As New BelsavexAsDevice(device, "BELSAVEX AS", 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(belsavex_as_480, serial)
                        belsavex_as_480.erkannt = True

                    Case "4A0"
                        Dim tkasi_4A0 As New tkasi(device, "BELSAVEX Etagenstation Audio")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tkasi_4A0, serial)
                        tkasi_4A0.erkannt = True
                    Case "4C0"
                        Dim belsavex_asv_4c0 As New BelsavexAsDevice(device, "BELSAVEX ASV", 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(belsavex_asv_4c0, serial)
                        belsavex_asv_4c0.erkannt = True
                    Case "4E0"
                        Dim puk_4e0 As New OutdoorKeypadDevice(device)
                        project.geraeteliste.Remove(serial)
                        ' Here s_name is written after Remove and before Add, while other branches
                        ' set the name before Remove or after Add. Remove and Add both use serial
                        ' as the key, so this order does not change which entry is replaced.
                        puk_4e0.s_name = "PUK-DSP:"
                        project.geraeteliste.Add(puk_4e0, serial)
                        puk_4e0.erkannt = True

                    Case "101", "102", "103", "104"
                        ' Firmware below 772 leaves the device unrecognised. Otherwise the last
                        ' digit becomes a zero-based version: "101" gives 0 and "104" gives 3.
                        If device.fw_version < 772 Then Exit Select
                        ' The result of the subtraction is stored in a Byte. The four listed codes
                        ' give 0 to 3, which fit.
                        Dim version As Byte = CInt(Kennung.Substring(2, 1)) - 1
                        Dim ami10100_1 As New ami1010x(device, version)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami10100_1, serial)
                        ami10100_1.erkannt = True

                    Case "C40"
                        ' Each iris branch passes the type text as a literal. These texts match
                        ' module constants such as _CAE1001 but are not read from them.
                        Dim CAE1001 As New iris(device, "CAE1001")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE1001, serial)
                        CAE1001.erkannt = True
                    Case "C41"
                        Dim CAE1002 As New iris(device, "CAE1002")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE1002, serial)
                        CAE1002.erkannt = True
                    Case "C42"
                        Dim CAE1003 As New iris(device, "CAE1003")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE1003, serial)
                        CAE1003.erkannt = True
                    Case "C50"
                        Dim CAE2001 As New iris(device, "CAE2001")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2001, serial)
                        CAE2001.erkannt = True
                    Case "C51"
                        Dim CAE2002 As New iris(device, "CAE2002")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2002, serial)
                        CAE2002.erkannt = True
                    Case "C52"
                        Dim CAE2003 As New iris(device, "CAE2003")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2003, serial)
                        CAE2003.erkannt = True
                    ' "C60" to "C62" build the same names as "C50" to "C52", so both groups show
                    ' up as CAE2001 to CAE2003.
                    Case "C60"
                        Dim CAE2001 As New iris(device, "CAE2001")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2001, serial)
                        CAE2001.erkannt = True
                    Case "C61"
                        Dim CAE2002 As New iris(device, "CAE2002")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2002, serial)
                        CAE2002.erkannt = True
                    Case "C62"
                        Dim CAE2003 As New iris(device, "CAE2003")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(CAE2003, serial)
                        CAE2003.erkannt = True
                    Case "600"
                        ' "600" builds a PagedDevice from device alone.
                        Dim ADX5nd As New PagedDevice(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ADX5nd, serial)
                        ADX5nd.erkannt = True

                    Case "D19", "D22", "D23", "D30" 'ASA/ASD/ASE1xxxx'
                        Dim version As Integer = 0
                        ' The four codes map in listed order to versions 0 to 3. No other code
                        ' reaches this block, so the initial 0 is always overwritten or matches
                        ' "D19".
                        Select Case Kennung
                            Case "D19"
                                version = 0
                            Case "D22"
                                version = 1
                            Case "D23"
                                version = 2
                            Case "D30"
                                version = 3
                        End Select
                        ' W2StationConfig receives the version chosen above, so "D22" passes 1.
                        Dim a_stick As New W2StationConfig(device, version)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(a_stick, serial)
                        a_stick.erkannt = True
                End Select
            Case "3"
                Select Case Kennung
                    Case "F00"
                        ' Pet04Device takes Nothing as its first argument and device as its
                        ' second. Every other constructor in this routine takes device first.
                        Dim pet_04 As New Pet04Device(Nothing, device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pet_04, serial)
                        pet_04.erkannt = True
                End Select
            Case "4"
                Select Case Kennung
                    Case "008"
                        ' Three codes build Bvs30Device with &HFFF and differ only in the name.
                        ' Here the name is set after Add and after erkannt, not before Remove.
                        Dim bvs30_ As New Bvs30Device(device, &HFFF)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(bvs30_, serial)
                        bvs30_.erkannt = True
                        bvs30_.s_name = "BVS30:"
                    Case "010"
                        ' "010" is listed before "009". Each code appears once, so Case order has
                        ' no effect.
                        Dim nbv3210_ As New Bvs30Device(device, &HFFF)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(nbv3210_, serial)
                        nbv3210_.erkannt = True
                        nbv3210_.s_name = "NBV3210:"
                    Case "009"
                        Dim vbvs30_ As New Bvs30Device(device, &HFFF)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(vbvs30_, serial)
                        vbvs30_.erkannt = True
                        vbvs30_.s_name = "VBVS30:"
                    Case "D2D"
                        ' nbv2600 also receives &HFFF, but it keeps the name its constructor set.
                        Dim nbv2600_ As New nbv2600(device, &HFFF)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(nbv2600_, serial)
                        nbv2600_.erkannt = True
                    Case "000"
                        ' The literal is _PSG_VBVS05 with a colon added.
                        device.i_treenode = 3
                        Dim no_treenode As New dummy(device, "PSG/VBVS05:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True
                End Select

            Case "5"
                Select Case Kennung
                    Case "102", "103"
                        ' "102" and "103" build the same DeviceConfig, with nothing to tell them
                        ' apart.
                        Dim fil1101_510 As New DeviceConfig(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fil1101_510, serial)
                        fil1101_510.erkannt = True
                    Case "104"
                        Dim tklw_ As New TKLW(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tklw_, serial)
                        tklw_.erkannt = True
                End Select

            Case "6"
                Select Case Kennung
                    Case "000" 'FVU1210
                        ' vsw receives its display text: _FVU1210 here, and the literal "TKVU4REG"
                        ' for "801".
                        Dim fvu1210_ As New vsw(device, _FVU1210)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fvu1210_, serial)
                        fvu1210_.erkannt = True
                    Case "880"
                        ' "880" builds an FvuUnit, while "881" next to it only creates a dummy
                        ' entry with i_treenode value 2.
                        Dim fvu1401_master As New FvuUnit(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fvu1401_master, serial)
                        fvu1401_master.erkannt = True
                    Case "881"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FVU1401-Slave:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True
                    Case "008"
                        Dim _fbc2000 As New Fbc2000Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_fbc2000, serial)
                        _fbc2000.erkannt = True

                    Case "600"
                        Dim _fis1100 As New fis1100(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_fis1100, serial)
                        _fis1100.erkannt = True

                    Case "801"
                        Dim tkvu4reg_ As New vsw(device, "TKVU4REG")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(tkvu4reg_, serial)
                        tkvu4reg_.erkannt = True

                    Case "300" 'BRE2-SG'
                        Dim s_breReg As String = _BRE2_SG
                        ' Only when My.Settings.version equals 2 is the alternative name used. Any
                        ' other value keeps the constant. The same switch is applied to "400",
                        ' "500", "510" and "530".
                        If My.Settings.version = 2 Then
                            s_breReg = "TKBRE1REG"
                        End If
                        ' BreDevice receives the name chosen above as its only extra argument.
                        ' "400" follows the same pattern.
                        Dim BRE2_SG As New BreDevice(device, s_breReg)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(BRE2_SG, serial)
                        BRE2_SG.erkannt = True

                    Case "400" 'BRE2-compact'
                        Dim s_breU As String = _BRE2_EB
                        If My.Settings.version = 2 Then
                            s_breU = "TKBRE1U"
                        End If
                        Dim BRE2_EB As New BreDevice(device, s_breU)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(BRE2_EB, serial)
                        BRE2_EB.erkannt = True

                    Case "500" 'TRE2
                        Dim s_treU As String = _TRE2
                        If My.Settings.version = 2 Then
                            s_treU = "TKTR24U"
                        End If
                        ' Tre2Device is built for "500", "510", "520" and "530", each with its own
                        ' name. Of these, only "520" has no settings switch.
                        Dim TRE2_EB As New Tre2Device(device, s_treU)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(TRE2_EB, serial)
                        TRE2_EB.erkannt = True

                    Case "510" 'TOER2-EB'
                        Dim s_toerU As String = _TOER2_EB
                        ' Under settings version 2, both "500" and "510" get the name "TKTR24U".
                        If My.Settings.version = 2 Then
                            s_toerU = "TKTR24U"
                        End If
                        Dim TOER2_EB As New Tre2Device(device, s_toerU)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(TOER2_EB, serial)
                        TOER2_EB.erkannt = True


                    Case "520" 'FFL1000'
                        ' This branch has no settings check, so _FFL1000 is always the name.
                        Dim FFL1000 As New Tre2Device(device, _FFL1000)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(FFL1000, serial)
                        FFL1000.erkannt = True

                    Case "540"
                        Dim faa1250_ As New faa1250(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(faa1250_, serial)
                        faa1250_.erkannt = True

                    Case "700"
                        Dim fba_4100 As New Fba4100Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fba_4100, serial)
                        fba_4100.erkannt = True

                    Case "530"
                        ' _FAA1200 is the default name for "530". The branch is listed after
                        ' "700", which has no effect on which branch runs.
                        Dim s_tr4reg As String = _FAA1200
                        If My.Settings.version = 2 Then
                            s_tr4reg = "TKTR24REG"
                        End If
                        Dim TR4REG As New Tre2Device(device, s_tr4reg)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(TR4REG, serial)
                        TR4REG.erkannt = True

                    Case "C00"
                        Dim fvm1000_ As New fvm1000(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fvm1000_, serial)
                        fvm1000_.erkannt = True


                    Case "280"
                        ' Group "6" uses "280" for Fbs1105Device, while groups "1" and "2" use the
                        ' same code for other types.
                        Dim _fbs1105 As New Fbs1105Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(_fbs1105, serial)
                        _fbs1105.erkannt = True

                    Case "D06" 'AMI11400'
                        Dim ami11400_ As New ami11400(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami11400_, serial)
                        ami11400_.erkannt = True

                    Case "A00"
                        device.i_treenode = 2
                        ' "A00" and "A01" create dummy entries with i_treenode value 2 and fixed
                        ' names ending in a colon.
                        Dim no_treenode As New dummy(device, "FBC3000:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "A01"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FBC3010:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "D08"
                        ' Among the non-dummy branches in group "6", only this one writes
                        ' i_treenode. It sets 2 before ami10410 is built from device.
                        device.i_treenode = 2
                        Dim ami_10410 As New ami10410(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami_10410, serial)
                        ami_10410.erkannt = True

                    Case "681"
                        Dim vsw05_ As New VswDevice(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(vsw05_, serial)
                        vsw05_.erkannt = True

                    Case "900"
                        ' hba30 receives 0 for "900" and 1 for "901".
                        Dim HBA30_ As New hba30(device, 0)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(HBA30_, serial)
                        HBA30_.erkannt = True
                    Case "901"
                        Dim HBA30_ As New hba30(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(HBA30_, serial)
                        HBA30_.erkannt = True

                End Select
            Case "7"
                Select Case Kennung
                    Case "100"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FBI4200-0600:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "000"
                        device.i_treenode = 2
                        ' All five plain dummy branches in group "7" write i_treenode value 2
                        ' before building the dummy.
                        Dim no_treenode As New dummy(device, "FBI6100:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "010" 'FBI6101'
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FBI6101:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "001"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FBI4410:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "020"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "FBI6110:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    ' The Fbi6119Device variants don't follow code order: 030→1, 03C→2, 038→3,
                    ' 03D→4, 03E→5, 03F→6, 03A→7.
                    Case "030"
                        device.i_treenode = 2
                        ' Every Fbi6119Device branch, and the Fbi6131Device branch for "041", also
                        ' sets i_treenode to 2 first.
                        Dim fbi_6119 As New Fbi6119Device(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "03A"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 7)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "038"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 3)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "03C"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 2)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "03D"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 4)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "03E"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 5)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "03F"
                        device.i_treenode = 2
                        Dim fbi_6119 As New Fbi6119Device(device, 6)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_6119, serial)
                        fbi_6119.erkannt = True

                    Case "041"
                        device.i_treenode = 2
                        Dim FBI_6131 As New Fbi6131Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(FBI_6131, serial)
                        FBI_6131.erkannt = True

                    Case "400"
                        ' "400" builds Fbi4500Device without touching i_treenode, unlike the "0xx"
                        ' codes above.
                        Dim fbi_4500 As New Fbi4500Device(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(fbi_4500, serial)
                        fbi_4500.erkannt = True

                    Case "800"
                        ' The third argument tells the two FboDevice codes apart: 0 for "800" and
                        ' 1 for "880". The names are set to plain literals, not to the "Typ"
                        ' constants.
                        Dim FBO1100 As New FboDevice(device, 0, 0)
                        FBO1100.s_name = "FBO1100:"
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(FBO1100, serial)
                        FBO1100.erkannt = True

                    Case "880"
                        Dim FBO1110 As New FboDevice(device, 0, 1)
                        FBO1110.s_name = "FBO1110:"
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(FBO1110, serial)
                        FBO1110.erkannt = True
                End Select
            Case "9"
                Select Case Kennung
                    Case "001"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "PFSXX:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "002"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "PFCXX:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True

                    Case "400"
                        ' This is the only branch in the routine that writes 1 to i_treenode.
                        device.i_treenode = 1
                        Dim FDE As New afp10000(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(FDE, serial)
                        FDE.erkannt = True

                    Case "804"
                        device.i_treenode = 2
                        Dim no_treenode As New dummy(device, "PUD700:")
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(no_treenode, serial)
                        no_treenode.erkannt = True
                End Select
            Case "A"
                Select Case Kennung
                    Case "C00"
                        ' tcp3 is built from device alone and gets sides 0, like the "C09" and
                        ' "D09" branches in group "2".
                        Dim bvp As New tcp3(device)
                        bvp.o_stoarage.sides = 0
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(bvp, serial)
                        bvp.erkannt = True
                End Select
            Case "B"
                Select Case Kennung
                    Case "200"
                        Dim pakl_200 As New cpakl(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pakl_200, serial)
                        pakl_200.erkannt = True
                    Case "180"
                        ' tLeser_M receives a version: 0 for "180", 1 for "100", and 2 or 3 for
                        ' "101", depending on firmware.
                        Dim pdsm As New tLeser_M(device, 0)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pdsm, serial)
                        pdsm.erkannt = True
                    Case "100"
                        Dim pdsm As New tLeser_M(device, 1)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pdsm, serial)
                        pdsm.erkannt = True
                    Case "101"
                        Dim version As Integer = 2
                        ' Firmware 527 or higher selects version 3, anything lower version 2.
                        If device.fw_version >= 527 Then
                            version = 3
                        End If
                        Dim pesm_ As New tLeser_M(device, version)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(pesm_, serial)
                        pesm_.erkannt = True
                    Case "280" 'cs_PES'
                        ' CodelockDevice is built from device alone and keeps the name its
                        ' constructor set.
                        Dim cs_pes_x = New CodelockDevice(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(cs_pes_x, serial)
                        cs_pes_x.erkannt = True

                    Case "D04" 'ab 2023-06-15'
                        ' Group "B" code "D04" builds Ami11200Module, a different type from the
                        ' BellKeyModule that group "2" codes "D00" to "D03" create.
                        Dim ami11200_d04 As New Ami11200Module(device)
                        project.geraeteliste.Remove(serial)
                        project.geraeteliste.Add(ami11200_d04, serial)
                        ami11200_d04.erkannt = True

                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Returns the last nLen characters. An nLen above the length is clamped, so the whole text
    ''' comes back: Right("ABCDE", 3) is "CDE" and Right("AB", 5) is "AB". A negative nLen makes
    ''' Substring throw.
    ''' </summary>
    Public Function Right(ByVal sText As String, ByVal nLen As Integer) As String
        ' Clamping keeps the start index at zero or above, so an nLen longer than the text cannot
        ' push Substring out of range. A null sText throws on .Length.
        If nLen > sText.Length Then nLen = sText.Length
        ' The start index is Length minus nLen. For nLen 0 it equals Length, which Substring
        ' accepts, so the result is an empty string.
        Right = sText.Substring(sText.Length - nLen)
    End Function
    ''' <summary>
    ''' Returns the first nLen characters, clamped in the same way: Left("ABCDE", 3) is "ABC". A
    ''' negative nLen makes Substring throw.
    ''' </summary>
    Public Function Left(ByVal sText As String, ByVal nLen As Integer) As String
        ' As in Right, nLen 0 returns an empty string and a null sText throws on .Length.
        If nLen > sText.Length Then nLen = sText.Length
        Left = sText.Substring(0, nLen)
    End Function
    ''' <summary>
    ''' Reads the text left to right, doubling the running total and adding each digit: "1011" gives
    ''' 1, 2, 5, 11. Each character is parsed as a decimal digit, so a digit above 1 is accepted
    ''' without error ("12" gives 4), and a non-digit makes Integer.Parse throw.
    ''' </summary>
    Public Function Bin2Dec(ByVal Bin As String) As Integer

        ' retval starts at 0, so an empty text returns 0 and "0" returns 0 as well. A null Bin
        ' throws on .Length.
        Dim i As Integer, retval As Integer
        For i = 0 To Bin.Length - 1
            'multiply by two
            retval = retval << 1
            retval = retval + Integer.Parse(Bin.Substring(i, 1))
        Next
        Return retval
    End Function
    ''' <summary>
    ''' Returns the bits of n, most significant first, with no leading zeros. 0 returns the empty
    ''' text set at the start. Long.MinValue gives "1" followed by 63 zeros, the digits of 2^63.
    ''' </summary>
    Public Function Dec2Bin(ByVal n As Long) As String
        Dec2Bin = ""
        ' Each pass puts the lowest bit in front of the text built so far: 6 gives "0", then "10",
        ' then "110". For n = 0 the loop does not run, so no digit is produced.
        Do While n <> 0
            ' The remainder is used as a condition, so any non-zero remainder, 1 or -1, counts as
            ' True. Because Mod keeps the sign of n and \ truncates toward zero, a negative n
            ' gives the digits of its absolute value with no sign: -6 also gives "110".
            If n Mod 2 Then   'Mod returns the remainder of the division
                ' Putting each digit in front keeps the most significant bit first, so no reversal
                ' is needed after the loop.
                Dec2Bin = "1" & Dec2Bin
            Else
                Dec2Bin = "0" & Dec2Bin
            End If
            ' \ is integer division and truncates toward zero, so the loop reaches 0 for positive
            ' and negative n alike: -1 \ 2 is 0.
            n \= 2     'shift the number 1 bit to the right
        Loop
        ' Return hands back the text built up in the function's own name.
        Return Dec2Bin
    End Function



    ''' <summary>
    ''' Turns one hex digit into exactly four bits, most significant first: "C" gives "1100". Under
    ''' Option Compare Text, "a" to "e" match like "A" to "E".
    ''' </summary>
    Public Function hex2bin(ByVal l_hex As Char) As String
        'Erwartet wird Hex-Input der Länge 1'
        'Rückgabe ist immer 4-stellig'
        'Umwandlung REZ!!'
        Select Case l_hex
            Case "0"
                ' Each result is the digit's value as four bits, padded with zeros on the left.
                ' Joining the results for several digits gives a bit string with four bits per hex
                ' digit.
                hex2bin = "0000"
            Case "1"
                hex2bin = "0001"
            Case "2"
                hex2bin = "0010"
            Case "3"
                hex2bin = "0011"
            Case "4"
                hex2bin = "0100"
            Case "5"
                hex2bin = "0101"
            Case "6"
                hex2bin = "0110"
            Case "7"
                hex2bin = "0111"
            Case "8"
                hex2bin = "1000"
            Case "9"
                hex2bin = "1001"
            Case "A"
                hex2bin = "1010"
            Case "B"
                hex2bin = "1011"
            Case "C"
                hex2bin = "1100"
            Case "D"
                hex2bin = "1101"
            Case "E"
                hex2bin = "1110"
            ' Case Else returns "1111" for "F" and also for any character that is not a hex digit,
            ' so bad input is not reported.
            Case Else
                hex2bin = "1111"
        End Select
    End Function

    ''' <summary>
    ''' Turns four bits, most significant first, into one hex digit: "1100" gives "C". The result is
    ''' always an uppercase letter or a digit.
    ''' </summary>
    Public Function bin2hex(ByVal l_hex As String) As Char
        'Erwartet wird Bin-Input der Länge 4'
        'Rückgabe wird immer einstellig'
        'Umwandlung REZ!!'
        Select Case l_hex
            ' hex2bin and bin2hex undo each other for hex digits: bin2hex(hex2bin("c")) gives "C",
            ' so a lowercase digit comes back uppercase. An empty or Nothing argument matches no
            ' pattern here and returns "F".
            Case "0000"
                ' Each String literal in this Select has one character and is converted to the
                ' Char return type.
                bin2hex = "0"
            Case "0001"
                bin2hex = "1"
            Case "0010"
                bin2hex = "2"
            Case "0011"
                bin2hex = "3"
            Case "0100"
                bin2hex = "4"
            Case "0101"
                bin2hex = "5"
            Case "0110"
                bin2hex = "6"
            Case "0111"
                bin2hex = "7"
            Case "1000"
                bin2hex = "8"
            Case "1001"
                bin2hex = "9"
            Case "1010"
                bin2hex = "A"
            Case "1011"
                bin2hex = "B"
            Case "1100"
                bin2hex = "C"
            Case "1101"
                bin2hex = "D"
            Case "1110"
                bin2hex = "E"
            ' Case Else returns "F" for "1111" and also for any text that matches none of the
            ' fifteen patterns, including text of a different length.
            Case Else
                bin2hex = "F"
        End Select
    End Function

    ''' <summary>
    ''' Opens a web or mail address with the system's opener. Mono's Process.Start hands an address
    ''' to no opener, so under Mono it goes to xdg-open.
    ''' </summary>
    Public Sub Adresse_oeffnen(ByVal adresse As String)
        ' Type.GetType returns Nothing when the named type cannot be found. The type Mono.Runtime
        ' exists only under Mono, so this check tells the two runtimes apart while the program
        ' runs.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            ' On the .NET Framework, Process.Start with a single string goes through the shell, so
            ' the handler registered for the address's scheme opens it. Neither branch catches
            ' exceptions, so an error such as a missing handler reaches the caller.
            System.Diagnostics.Process.Start(adresse)
        Else
            ' The address is wrapped in double quotes so that xdg-open receives it as one argument
            ' even when it contains spaces. Neither branch keeps the Process object that Start
            ' returns.
            System.Diagnostics.Process.Start("xdg-open", """" & adresse & """")
        End If
    End Sub
End Module
