' Builds the byte frames the PC sends to a HUB, and fills the two 256-entry lookup arrays that the
' check bytes rely on. FrameBuild writes a header of address, command HUBCode (102), sub-function
' and total length, then a payload read from shared per-lift arrays chosen by the sub-function. It
' then passes each byte before the last two to CRCGeneration and writes the resulting CRCHi and
' CRCLo into those two bytes. Non-Ethernet broadcast and connection-parameter frames get an extra
' leading byte holding the total length, and that byte is left out of the check. A call also
' leaves LiftN, frameLength, CRCHi and CRCLo set in shared state.
Partial Public Class ConnectionForm
    Inherits Form

#Region "Global variables"

    '-------------------- Variables --------------------


#End Region

#Region "Constants"

    Public Const messageToScrollLength As Integer = 100
    Public Const DelayForReqInfo As Integer = 15

    ' Error codes returned as Ack
    Private Const OK As Integer = 48
    ''' <summary>
    ''' Ack codes run from 48 to 54 with 50 and 53 unnamed, so a reply holding either of those
    ''' values matches none of these constants.
    ''' </summary>
    Private Const Connect As Integer = 49
    Private Const Nocarrier As Integer = 51
    Private Const ErrorReply As Integer = 52
    Private Const NoDialTone As Integer = 54

    ' Command for the HUB
    Public Const HUBCode As Integer = 102

    '----- SubFunction code of the HUB -----
    ' when PC requirement is subfc.info
    Public Const HUB_PCReqInfoSUBFC As Integer = &H1F

    'Id ==> PC requires info
    Public Const HUB_PCReqInfoSUBFC_v3_3 As Integer = &H28

    'Id ==> PC wants data to be displayed
    Public Const HUB_NormalDataSUBFC As Integer = &H20

    ' Id ==> PC wants to register calls   
    Public Const HUB_RegisterCallsSUBFC As Integer = &H21

    ' Id ==> PC wants to erase Faults
    Public Const HUB_EraseFaultsSUBFC As Integer = &H22

    ' Id ==> PC wants to home the cabin
    Public Const HUB_HomingReqSUBFC As Integer = &H23

    ' Id ==> PC wants to view faults
    Public Const HUB_ViewFaultsSUBFC As Integer = &H24

    ' Id ==> PC wants to modify floor values and car door times to BUFFER
    Public Const HUB_ReqToSetParamSUBFC As Integer = &H25

    ' Id ==> PC want to know if spot is inactive
    Public Const HUB_CommErrSUBFC As Integer = &H2B

    ' Id ==> PC wants to broadcast
    Public Const HUB_PCReqBroadcastSUBFC As Integer = &H2C

    ' Id ==> CRC error detected at single board level
    Public Const HUB_CRCErrSUBFC As Integer = &H2D

    'Id ==> PC wants to set connection parameters
    Public Const HUB_ReqToSetConnParamSUBFC As Integer = &H26

    'Acknowlegement from the HUB that the PC wants to set another connection parameter
    Public Const Ack_setConnParamSubFC As Integer = &H27

    ''' <summary>
    ''' Sub-function ids &amp;H1F to &amp;H2D above, &amp;H2F here and Ack_HUBIdle (&amp;H1E) below
    ''' share one byte-sized code space, as does the literal 99 used in FrameBuild, so a new id must
    ''' avoid all of them.
    ''' </summary>
    Public Const Ack_USBIdleSubFC As Integer = &H2F
    '----- Ack of the HUB -----
    'Req from the PC for info acknowledged and HUB set on Idle state
    Public Const Ack_HUBIdle As Integer = &H1E


    ' ----- Desired number of frame bytes received from the HUB -----
    ' In the case of the request for PC info, the theoretical total number 
    ' of bytes received from the HUB should be = 105 but we put 57 because
    ' ReadExisting reads only 4096 bytes each time that's why we read 56 and 1 contains
    ' the BREAK_STATE value responding from HUB Break Frame
    Public Const HUB_PCReqInfoBytesReceived As Integer = 57
    'Desired number of bytes received from the HUB during 'Data transfer' state
    Public Const HUB_NormalDataBytesReceived As Integer = &H29

    '--------------- RegisterCallsManagement variables --------------- 
    Public Const HUB_RegisterCallsBytes As Integer = 20

#End Region

#Region "------- Setting values to the local variables --------"
    '-------------- Network parameters list (Ethernet IP address + Port number + MAC address) --------------

#End Region

#Region "------- Creating the frame for the HUB --------"

    ' ----- Length of the frame sent to the HUB -----


#Region "------- CRC generation. Lookup table and bytes initialization --------"

    ' ----- CRC Setup ------
    Public Sub FillCRCSet()
        '---- CRC Hi ----
        CRCHiSet(0) = 0
        ' Both tables are filled entry by entry at indices 0 to 255, so CRCHiSet and CRCLoSet must
        ' each hold at least 256 slots or this sub throws partway through.
        CRCHiSet(1) = 193
        CRCHiSet(2) = 129
        CRCHiSet(3) = 64
        CRCHiSet(4) = 1
        CRCHiSet(5) = 192
        CRCHiSet(6) = 128
        CRCHiSet(7) = 65
        CRCHiSet(8) = 1
        CRCHiSet(9) = 192
        CRCHiSet(10) = 128
        CRCHiSet(11) = 65
        CRCHiSet(12) = 0
        CRCHiSet(13) = 193
        CRCHiSet(14) = 129
        CRCHiSet(15) = 64
        CRCHiSet(16) = 1
        CRCHiSet(17) = 192
        CRCHiSet(18) = 128
        CRCHiSet(19) = 65
        CRCHiSet(20) = 0
        CRCHiSet(21) = 193
        CRCHiSet(22) = 129
        CRCHiSet(23) = 64
        CRCHiSet(24) = 0
        CRCHiSet(25) = 193
        CRCHiSet(26) = 129
        CRCHiSet(27) = 64
        CRCHiSet(28) = 1
        CRCHiSet(29) = 192
        CRCHiSet(30) = 128
        CRCHiSet(31) = 65
        CRCHiSet(32) = 1
        CRCHiSet(33) = 192
        CRCHiSet(34) = 128
        CRCHiSet(35) = 65
        CRCHiSet(36) = 0
        CRCHiSet(37) = 193
        CRCHiSet(38) = 129
        CRCHiSet(39) = 64
        CRCHiSet(40) = 0
        CRCHiSet(41) = 193
        CRCHiSet(42) = 129
        CRCHiSet(43) = 64
        CRCHiSet(44) = 1
        CRCHiSet(45) = 192
        CRCHiSet(46) = 128
        CRCHiSet(47) = 65
        CRCHiSet(48) = 0
        CRCHiSet(49) = 193
        CRCHiSet(50) = 129
        CRCHiSet(51) = 64
        CRCHiSet(52) = 1
        CRCHiSet(53) = 192
        CRCHiSet(54) = 128
        CRCHiSet(55) = 65
        CRCHiSet(56) = 1
        CRCHiSet(57) = 192
        CRCHiSet(58) = 128
        CRCHiSet(59) = 65
        CRCHiSet(60) = 0
        CRCHiSet(61) = 193
        CRCHiSet(62) = 129
        CRCHiSet(63) = 64
        CRCHiSet(64) = 1
        CRCHiSet(65) = 192
        CRCHiSet(66) = 128
        CRCHiSet(67) = 65
        CRCHiSet(68) = 0
        CRCHiSet(69) = 193
        CRCHiSet(70) = 129
        CRCHiSet(71) = 64
        CRCHiSet(72) = 0
        CRCHiSet(73) = 193
        CRCHiSet(74) = 129
        CRCHiSet(75) = 64
        CRCHiSet(76) = 1
        CRCHiSet(77) = 192
        CRCHiSet(78) = 128
        CRCHiSet(79) = 65
        CRCHiSet(80) = 0
        CRCHiSet(81) = 193
        CRCHiSet(82) = 129
        CRCHiSet(83) = 64
        CRCHiSet(84) = 1
        CRCHiSet(85) = 192
        CRCHiSet(86) = 128
        CRCHiSet(87) = 65
        CRCHiSet(88) = 1
        CRCHiSet(89) = 192
        CRCHiSet(90) = 128
        CRCHiSet(91) = 65
        CRCHiSet(92) = 0
        CRCHiSet(93) = 193
        CRCHiSet(94) = 129
        CRCHiSet(95) = 64
        CRCHiSet(96) = 0
        CRCHiSet(97) = 193
        CRCHiSet(98) = 129
        CRCHiSet(99) = 64
        CRCHiSet(100) = 1
        CRCHiSet(101) = 192
        CRCHiSet(102) = 128
        CRCHiSet(103) = 65
        CRCHiSet(104) = 1
        CRCHiSet(105) = 192
        CRCHiSet(106) = 128
        CRCHiSet(107) = 65
        CRCHiSet(108) = 0
        CRCHiSet(109) = 193
        CRCHiSet(110) = 129
        CRCHiSet(111) = 64
        CRCHiSet(112) = 1
        CRCHiSet(113) = 192
        CRCHiSet(114) = 128
        CRCHiSet(115) = 65
        CRCHiSet(116) = 0
        CRCHiSet(117) = 193
        CRCHiSet(118) = 129
        CRCHiSet(119) = 64
        CRCHiSet(120) = 0
        CRCHiSet(121) = 193
        CRCHiSet(122) = 129
        CRCHiSet(123) = 64
        CRCHiSet(124) = 1
        CRCHiSet(125) = 192
        CRCHiSet(126) = 128
        CRCHiSet(127) = 65
        CRCHiSet(128) = 1
        CRCHiSet(129) = 192
        CRCHiSet(130) = 128
        CRCHiSet(131) = 65
        CRCHiSet(132) = 0
        CRCHiSet(133) = 193
        CRCHiSet(134) = 129
        CRCHiSet(135) = 64
        CRCHiSet(136) = 0
        CRCHiSet(137) = 193
        CRCHiSet(138) = 129
        CRCHiSet(139) = 64
        CRCHiSet(140) = 1
        CRCHiSet(141) = 192
        CRCHiSet(142) = 128
        CRCHiSet(143) = 65
        CRCHiSet(144) = 0
        CRCHiSet(145) = 193
        CRCHiSet(146) = 129
        CRCHiSet(147) = 64
        CRCHiSet(148) = 1
        CRCHiSet(149) = 192
        CRCHiSet(150) = 128
        CRCHiSet(151) = 65
        CRCHiSet(152) = 1
        CRCHiSet(153) = 192
        CRCHiSet(154) = 128
        CRCHiSet(155) = 65
        CRCHiSet(156) = 0
        CRCHiSet(157) = 193
        CRCHiSet(158) = 129
        CRCHiSet(159) = 64
        CRCHiSet(160) = 0
        CRCHiSet(161) = 193
        CRCHiSet(162) = 129
        CRCHiSet(163) = 64
        CRCHiSet(164) = 1
        CRCHiSet(165) = 192
        CRCHiSet(166) = 128
        CRCHiSet(167) = 65
        CRCHiSet(168) = 1
        CRCHiSet(169) = 192
        CRCHiSet(170) = 128
        CRCHiSet(171) = 65
        CRCHiSet(172) = 0
        CRCHiSet(173) = 193
        CRCHiSet(174) = 129
        CRCHiSet(175) = 64
        CRCHiSet(176) = 1
        CRCHiSet(177) = 192
        CRCHiSet(178) = 128
        CRCHiSet(179) = 65
        CRCHiSet(180) = 0
        CRCHiSet(181) = 193
        CRCHiSet(182) = 129
        CRCHiSet(183) = 64
        CRCHiSet(184) = 0
        CRCHiSet(185) = 193
        CRCHiSet(186) = 129
        CRCHiSet(187) = 64
        CRCHiSet(188) = 1
        CRCHiSet(189) = 192
        CRCHiSet(190) = 128
        CRCHiSet(191) = 65
        CRCHiSet(192) = 0
        CRCHiSet(193) = 193
        CRCHiSet(194) = 129
        CRCHiSet(195) = 64
        CRCHiSet(196) = 1
        CRCHiSet(197) = 192
        CRCHiSet(198) = 128
        CRCHiSet(199) = 65
        CRCHiSet(200) = 1
        CRCHiSet(201) = 192
        CRCHiSet(202) = 128
        CRCHiSet(203) = 65
        CRCHiSet(204) = 0
        CRCHiSet(205) = 193
        CRCHiSet(206) = 129
        CRCHiSet(207) = 64
        CRCHiSet(208) = 1
        CRCHiSet(209) = 192
        CRCHiSet(210) = 128
        CRCHiSet(211) = 65
        CRCHiSet(212) = 0
        CRCHiSet(213) = 193
        CRCHiSet(214) = 129
        CRCHiSet(215) = 64
        CRCHiSet(216) = 0
        CRCHiSet(217) = 193
        CRCHiSet(218) = 129
        CRCHiSet(219) = 64
        CRCHiSet(220) = 1
        CRCHiSet(221) = 192
        CRCHiSet(222) = 128
        CRCHiSet(223) = 65
        CRCHiSet(224) = 1
        CRCHiSet(225) = 192
        CRCHiSet(226) = 128
        CRCHiSet(227) = 65
        CRCHiSet(228) = 0
        CRCHiSet(229) = 193
        CRCHiSet(230) = 129
        CRCHiSet(231) = 64
        CRCHiSet(232) = 0
        CRCHiSet(233) = 193
        CRCHiSet(234) = 129
        CRCHiSet(235) = 64
        CRCHiSet(236) = 1
        CRCHiSet(237) = 192
        CRCHiSet(238) = 128
        CRCHiSet(239) = 65
        CRCHiSet(240) = 0
        CRCHiSet(241) = 193
        CRCHiSet(242) = 129
        CRCHiSet(243) = 64
        CRCHiSet(244) = 1
        CRCHiSet(245) = 192
        CRCHiSet(246) = 128
        CRCHiSet(247) = 65
        CRCHiSet(248) = 1
        CRCHiSet(249) = 192
        CRCHiSet(250) = 128
        CRCHiSet(251) = 65
        CRCHiSet(252) = 0
        CRCHiSet(253) = 193
        CRCHiSet(254) = 129
        CRCHiSet(255) = 64

        '---- CRC Lo ----
        CRCLoSet(0) = 0
        ' This is the low-byte half of the same table.
        CRCLoSet(1) = 192
        ' Entries must stay paired by index with CRCHiSet; changing one value without the matching
        ' value in the other table changes every check byte that uses that index.
        CRCLoSet(2) = 193
        CRCLoSet(3) = 1
        CRCLoSet(4) = 195
        CRCLoSet(5) = 3
        CRCLoSet(6) = 2
        CRCLoSet(7) = 194
        CRCLoSet(8) = 198
        CRCLoSet(9) = 6
        CRCLoSet(10) = 7
        CRCLoSet(11) = 199
        CRCLoSet(12) = 5
        CRCLoSet(13) = 197
        CRCLoSet(14) = 196
        CRCLoSet(15) = 4
        CRCLoSet(16) = 204
        CRCLoSet(17) = 12
        CRCLoSet(18) = 13
        CRCLoSet(19) = 205
        CRCLoSet(20) = 15
        CRCLoSet(21) = 207
        CRCLoSet(22) = 206
        CRCLoSet(23) = 14
        CRCLoSet(24) = 10
        CRCLoSet(25) = 202
        CRCLoSet(26) = 203
        CRCLoSet(27) = 11
        CRCLoSet(28) = 201
        CRCLoSet(29) = 9
        CRCLoSet(30) = 8
        CRCLoSet(31) = 200
        CRCLoSet(32) = 216
        CRCLoSet(33) = 24
        CRCLoSet(34) = 25
        CRCLoSet(35) = 217
        CRCLoSet(36) = 27
        CRCLoSet(37) = 219
        CRCLoSet(38) = 218
        CRCLoSet(39) = 26
        CRCLoSet(40) = 30
        CRCLoSet(41) = 222
        CRCLoSet(42) = 223
        CRCLoSet(43) = 31
        CRCLoSet(44) = 221
        CRCLoSet(45) = 29
        CRCLoSet(46) = 28
        CRCLoSet(47) = 220
        CRCLoSet(48) = 20
        CRCLoSet(49) = 212
        CRCLoSet(50) = 213
        CRCLoSet(51) = 21
        CRCLoSet(52) = 215
        CRCLoSet(53) = 23
        CRCLoSet(54) = 22
        CRCLoSet(55) = 214
        CRCLoSet(56) = 210
        CRCLoSet(57) = 18
        CRCLoSet(58) = 19
        CRCLoSet(59) = 211
        CRCLoSet(60) = 17
        CRCLoSet(61) = 209
        CRCLoSet(62) = 208
        CRCLoSet(63) = 16
        CRCLoSet(64) = 240
        CRCLoSet(65) = 48
        CRCLoSet(66) = 49
        CRCLoSet(67) = 241
        CRCLoSet(68) = 51
        CRCLoSet(69) = 243
        CRCLoSet(70) = 242
        CRCLoSet(71) = 50
        CRCLoSet(72) = 54
        CRCLoSet(73) = 246
        CRCLoSet(74) = 247
        CRCLoSet(75) = 55
        CRCLoSet(76) = 245
        CRCLoSet(77) = 53
        CRCLoSet(78) = 52
        CRCLoSet(79) = 244
        CRCLoSet(80) = 60
        CRCLoSet(81) = 252
        CRCLoSet(82) = 253
        CRCLoSet(83) = 61
        CRCLoSet(84) = 255
        CRCLoSet(85) = 63
        CRCLoSet(86) = 62
        CRCLoSet(87) = 254
        CRCLoSet(88) = 250
        CRCLoSet(89) = 58
        CRCLoSet(90) = 59
        CRCLoSet(91) = 251
        CRCLoSet(92) = 57
        CRCLoSet(93) = 249
        CRCLoSet(94) = 248
        CRCLoSet(95) = 56
        CRCLoSet(96) = 40
        CRCLoSet(97) = 232
        CRCLoSet(98) = 233
        CRCLoSet(99) = 41
        CRCLoSet(100) = 235
        CRCLoSet(101) = 43
        CRCLoSet(102) = 42
        CRCLoSet(103) = 234
        CRCLoSet(104) = 238
        CRCLoSet(105) = 46
        CRCLoSet(106) = 47
        CRCLoSet(107) = 239
        CRCLoSet(108) = 45
        CRCLoSet(109) = 237
        CRCLoSet(110) = 236
        CRCLoSet(111) = 44
        CRCLoSet(112) = 228
        CRCLoSet(113) = 36
        CRCLoSet(114) = 37
        CRCLoSet(115) = 229
        CRCLoSet(116) = 39
        CRCLoSet(117) = 231
        CRCLoSet(118) = 230
        CRCLoSet(119) = 38
        CRCLoSet(120) = 34
        CRCLoSet(121) = 226
        CRCLoSet(122) = 227
        CRCLoSet(123) = 35
        CRCLoSet(124) = 225
        CRCLoSet(125) = 33
        CRCLoSet(126) = 32
        CRCLoSet(127) = 224
        CRCLoSet(128) = 160
        CRCLoSet(129) = 96
        CRCLoSet(130) = 97
        CRCLoSet(131) = 161
        CRCLoSet(132) = 99
        CRCLoSet(133) = 163
        CRCLoSet(134) = 162
        CRCLoSet(135) = 98
        CRCLoSet(136) = 102
        CRCLoSet(137) = 166
        CRCLoSet(138) = 167
        CRCLoSet(139) = 103
        CRCLoSet(140) = 165
        CRCLoSet(141) = 101
        CRCLoSet(142) = 100
        CRCLoSet(143) = 164
        CRCLoSet(144) = 108
        CRCLoSet(145) = 172
        CRCLoSet(146) = 173
        CRCLoSet(147) = 109
        CRCLoSet(148) = 175
        CRCLoSet(149) = 111
        CRCLoSet(150) = 110
        CRCLoSet(151) = 174
        CRCLoSet(152) = 170
        CRCLoSet(153) = 106
        CRCLoSet(154) = 107
        CRCLoSet(155) = 171
        CRCLoSet(156) = 105
        CRCLoSet(157) = 169
        CRCLoSet(158) = 168
        CRCLoSet(159) = 104
        CRCLoSet(160) = 120
        CRCLoSet(161) = 184
        CRCLoSet(162) = 185
        CRCLoSet(163) = 121
        CRCLoSet(164) = 187
        CRCLoSet(165) = 123
        CRCLoSet(166) = 122
        CRCLoSet(167) = 186
        CRCLoSet(168) = 190
        CRCLoSet(169) = 126
        CRCLoSet(170) = 127
        CRCLoSet(171) = 191
        CRCLoSet(172) = 125
        CRCLoSet(173) = 189
        CRCLoSet(174) = 188
        CRCLoSet(175) = 124
        CRCLoSet(176) = 180
        CRCLoSet(177) = 116
        CRCLoSet(178) = 117
        CRCLoSet(179) = 181
        CRCLoSet(180) = 119
        CRCLoSet(181) = 183
        CRCLoSet(182) = 182
        CRCLoSet(183) = 118
        CRCLoSet(184) = 114
        CRCLoSet(185) = 178
        CRCLoSet(186) = 179
        CRCLoSet(187) = 115
        CRCLoSet(188) = 177
        CRCLoSet(189) = 113
        CRCLoSet(190) = 112
        CRCLoSet(191) = 176
        CRCLoSet(192) = 80
        CRCLoSet(193) = 144
        CRCLoSet(194) = 145
        CRCLoSet(195) = 81
        CRCLoSet(196) = 147
        CRCLoSet(197) = 83
        CRCLoSet(198) = 82
        CRCLoSet(199) = 146
        CRCLoSet(200) = 150
        CRCLoSet(201) = 86
        CRCLoSet(202) = 87
        CRCLoSet(203) = 151
        CRCLoSet(204) = 85
        CRCLoSet(205) = 149
        CRCLoSet(206) = 148
        CRCLoSet(207) = 84
        CRCLoSet(208) = 156
        CRCLoSet(209) = 92
        CRCLoSet(210) = 93
        CRCLoSet(211) = 157
        CRCLoSet(212) = 95
        CRCLoSet(213) = 159
        CRCLoSet(214) = 158
        CRCLoSet(215) = 94
        CRCLoSet(216) = 90
        CRCLoSet(217) = 154
        CRCLoSet(218) = 155
        CRCLoSet(219) = 91
        CRCLoSet(220) = 153
        CRCLoSet(221) = 89
        CRCLoSet(222) = 88
        CRCLoSet(223) = 152
        CRCLoSet(224) = 136
        CRCLoSet(225) = 72
        CRCLoSet(226) = 73
        CRCLoSet(227) = 137
        CRCLoSet(228) = 75
        CRCLoSet(229) = 139
        CRCLoSet(230) = 138
        CRCLoSet(231) = 74
        CRCLoSet(232) = 78
        CRCLoSet(233) = 142
        CRCLoSet(234) = 143
        CRCLoSet(235) = 79
        CRCLoSet(236) = 141
        CRCLoSet(237) = 77
        CRCLoSet(238) = 76
        CRCLoSet(239) = 140
        CRCLoSet(240) = 68
        CRCLoSet(241) = 132
        CRCLoSet(242) = 133
        CRCLoSet(243) = 69
        CRCLoSet(244) = 135
        CRCLoSet(245) = 71
        CRCLoSet(246) = 70
        CRCLoSet(247) = 134
        CRCLoSet(248) = 130
        CRCLoSet(249) = 66
        CRCLoSet(250) = 67
        CRCLoSet(251) = 131
        CRCLoSet(252) = 65
        CRCLoSet(253) = 129
        CRCLoSet(254) = 128
        CRCLoSet(255) = 64

    End Sub

#End Region

    '################ Frame Build #################

    Public Function FrameBuild(ByVal hubAdress As Byte, ByVal fc As Byte, ByVal subfc As Byte) As Byte()

        ' i is reused by the call loops and the check loop; k, l and m each belong to one case, so
        ' the cases never share a counter.
        Dim i, k, l, m As Integer

        Dim frame() As Byte
        ' Starts as four bytes (indices 0 to 3) for the header; each case then grows or rebuilds
        ' it to the length that case needs.
        ReDim frame(3)
        Dim paramIndex As Integer

        ' Address 10 gives index 1 into the per-lift arrays; an address below 9 gives a negative
        ' index, which the cases that read per-lift arrays cannot use.
        LiftN = hubAdress - 9

        frame(0) = hubAdress
        frame(1) = HUBCode

        ' The check bytes are shared fields that CRCGeneration keeps updating, so they must be
        ' reset to 255 on every call or the previous frame's value would carry into this one.
        CRCHi = 255   '----- Initialization of the CRC high byte  
        CRCLo = 255   '----- Initialization of the CRC low byte 

        ' In the case of the normal data transfer function
        If (fc = HUBCode) Then

            frame(2) = subfc

            Select Case subfc

                Case HUB_PCReqBroadcastSUBFC
                    '######################### Break frame when no special function is used ####################     
                    If connectionType = Conn_Ethernet Then
                        ' On Ethernet the frame keeps the common header and is six bytes long; the
                        ' check step writes at frame(3) - 2 and frame(3) - 1, so it fits only
                        ' while PCReqBroadcastBytes is at most 6.
                        frame(3) = PCReqBroadcastBytes
                        ReDim Preserve frame(5)
                    Else
                        ' ReDim without Preserve clears the header written above, which is why
                        ' every byte is written again here, shifted one place to the right behind
                        ' the leading length byte 7.
                        ReDim frame(4)
                        frame(0) = 7
                        frame(1) = hubAdress
                        frame(2) = HUBCode
                        frame(3) = subfc
                        frame(4) = PCReqBroadcastBytes
                        ' Seven bytes: the leading 7, address, code, sub-function, length, then
                        ' two check bytes. The check step reads the length 7 from byte 0, checks
                        ' bytes 1 to 4 and writes the check bytes into bytes 5 and 6.
                        ReDim Preserve frame(6)
                    End If

                Case HUB_PCReqInfoSUBFC      ' PC req info to the HUB = send 1 = Break Frame

                    frame(3) = HUB_PCReqInfoBytes
                    ' Preserve keeps the header. Sizing the array to frame(3) makes byte 3 the
                    ' true total length, including the two check bytes that end every frame.
                    ReDim Preserve frame(frame(3) - 1)
                    frame(4) = infoPackageNbre(LiftN)  ' Package number

                Case HUB_NormalDataSUBFC, HUB_EraseFaultsSUBFC, HUB_HomingReqSUBFC 'NormalData, erase faults or homing

                    ' Layout is address, code, sub-function, length, request high byte, request
                    ' low byte, then the check bytes in bytes 6 and 7.
                    frame(3) = 8 'Frame length = number of bytes send by PC
                    ReDim Preserve frame(frame(3) - 1)
                    ' A request value of &H0103 goes out as 1 then 3; the value must fit in 16
                    ' bits, because the shifted high part is stored in a single byte.
                    frame(4) = hubRequest(LiftN) >> 8       ' High Byte of HUB settings GetEnabled 
                    frame(5) = hubRequest(LiftN) And 255    ' Low byte of HUB settings

                Case HUB_ViewFaultsSUBFC     'PC req for data from the HUB, subfc is used

                    frame(3) = HUB_ViewFaultsBytes        'Frame length = number of bytes send by PC
                    ReDim Preserve frame(frame(3) - 1)
                    frame(4) = hubRequest(LiftN) >> 8 'Send high byte of HUB settings 
                    frame(5) = hubRequest(LiftN) And 255
                    ' The fault package number follows the two request bytes, so
                    ' HUB_ViewFaultsBytes must be at least 9 to leave room for the two check bytes
                    ' after it.
                    frame(6) = faultPackageNbre(LiftN)

                Case 99      ' PC requires info to the HUB = send 1 = Break Frame

                    ' Seven bytes: header, package number in byte 4, and check bytes in bytes 5
                    ' and 6.
                    frame(3) = 7
                    ReDim Preserve frame(frame(3) - 1)
                    frame(4) = infoPackageNbre(LiftN)  ' Package number 

                'PC want to set new floor value and door times
                Case HUB_ReqToSetParamSUBFC

                    ' With nbreOfParamToSetDiv = 2 and nbreOfParamToSetMod = 0, packages 0 and 1
                    ' both take the full size. With Mod = 4 and package 1, both tests fail and the
                    ' size is 9 + 4 * 3 = 21.
                    If paramToSetPackageNo < (nbreOfParamToSetDiv - 1) Or (paramToSetPackageNo < nbreOfParamToSetDiv And nbreOfParamToSetMod = 0) Then
                        frame(3) = 54 ' 15 params * three bytes each (index high byte, index low byte, data) + 9
                    Else
                        ' The 9 bytes are the seven fixed bytes (header, two request bytes, count)
                        ' plus the two check bytes.
                        frame(3) = 9 + (nbreOfParamToSetMod * 3)
                    End If
                    ReDim Preserve frame(frame(3) - 1)
                    frame(4) = hubRequest(LiftN) >> 8
                    frame(5) = hubRequest(LiftN) And 255

                    ' Recovers the parameter count from the length: 54 gives 15 and 21 gives 4.
                    ' This count drives the loop below, so the size chosen above decides how many
                    ' entries are sent.
                    frame(6) = (frame(3) - 9) \ 3


                    For k = 0 To (frame(6) - 1) Step 1
                        ' A package holds 15 parameters, as in the 54-byte size above. The
                        ' index is sent plus 256: index 5 becomes 261 and goes out as 1, 5.
                        ' Indices above 65279 would not fit in the two bytes.
                        paramIndex = indexesOfParamToSet((paramToSetPackageNo * 15) + k) + 256
                        frame(7 + (k * 3)) = paramIndex >> 8
                        frame(8 + (k * 3)) = paramIndex And 255
                        ' The data byte is read using the unshifted index from
                        ' indexesOfParamToSet, in the row chosen by LiftN. For 15 entries the last
                        ' data byte lands in byte 51, leaving bytes 52 and 53 for the check.
                        frame(9 + (k * 3)) = buffParam(LiftN, indexesOfParamToSet((paramToSetPackageNo * 15) + k))
                    Next

                'PC want to set new connection parameters
                Case HUB_ReqToSetConnParamSUBFC

                    If connectionType = Conn_Ethernet Then

                        ' Five header bytes, two bytes per parameter and two check bytes. For
                        ' example, 3 parameters give 13 bytes, with pairs in bytes 5 to 10 and
                        ' check bytes in 11 and 12.
                        frame(3) = 7 + (nbreOfConnParamToSet * 2)
                        ReDim Preserve frame(frame(3) - 1)
                        frame(4) = nbreOfConnParamToSet

                        For l = 0 To (frame(4) - 1) Step 1
                            ' Each index is sent relative to EthSettingsOffset, so it must be at
                            ' least that offset and less than the offset plus 256 to fit in one
                            ' byte.
                            frame(5 + (l * 2)) = indexesOfConnParamToSet(l) - EthSettingsOffset
                            ' Values come from row liftNo - 1 of buffParam, not from the LiftN
                            ' derived from the address above.
                            frame(6 + (l * 2)) = buffParam(liftNo - 1, indexesOfConnParamToSet(l))
                        Next

                    Else

                        ' This rebuild also drops the header written earlier. Byte 0 is the full
                        ' array length, and byte 4 is that length minus the leading byte.
                        ReDim frame(4)
                        frame(0) = 8 + (nbreOfConnParamToSet * 2)
                        frame(1) = hubAdress
                        frame(2) = HUBCode
                        frame(3) = subfc
                        frame(4) = 7 + (nbreOfConnParamToSet * 2)
                        ' ReDim to index frame(4) gives frame(4) + 1 elements, which equals
                        ' frame(0). For 3 parameters this is 14 bytes, with pairs in bytes 6 to 11
                        ' and check bytes in 12 and 13.
                        ReDim Preserve frame(frame(4))
                        frame(5) = nbreOfConnParamToSet
                        For m = 0 To (frame(5) - 1) Step 1
                            frame(6 + (m * 2)) = indexesOfConnParamToSet(m) - EthSettingsOffset
                            frame(7 + (m * 2)) = buffParam(liftNo - 1, indexesOfConnParamToSet(m))
                        Next


                    End If

                Case HUB_RegisterCallsSUBFC  'PC wants to req calls registration

                    ' Twenty bytes: header 0 to 3, request 4 and 5, car calls 6 to 9, hall calls
                    ' 10 to 17, check bytes 18 and 19.
                    frame(3) = HUB_RegisterCallsBytes
                    ReDim Preserve frame(frame(3) - 1)
                    frame(4) = hubRequest(LiftN) >> 8 'Send high byte of HUB settings 
                    frame(5) = hubRequest(LiftN) And 255 'Send low byte of HUB settings

                    For i = 0 To 3
                        ' Car calls are read from this lift's row, four bytes.
                        frame(6 + i) = RegisteredCarCalls(LiftN, i)
                    Next

                    For i = 0 To 7
                        ' Hall calls are read without a lift index, so every lift's frame carries
                        ' the same eight bytes.
                        frame(10 + i) = RegisteredHallCalls(i)
                    Next

            End Select

        End If


        '----- CRC(Frame information) calculation, fc and data only, CRC is not included in this calculation -----
        If ((subfc = HUB_PCReqBroadcastSUBFC Or subfc = HUB_ReqToSetConnParamSUBFC) And connectionType <> Conn_Ethernet) Then
            ' frameLength is not declared in this function, so it is shared state that still holds
            ' this frame's length after the call returns.
            frameLength = frame(0)
            For i = 1 To frameLength - 3
                CRCGeneration(frame(i))
            Next
        Else
            frameLength = frame(3)
            For i = 0 To frameLength - 3
                CRCGeneration(frame(i))
            Next
        End If


        ' The check bytes always occupy the last two positions, high byte first, so every length
        ' set above must already count these two bytes.
        frame(frameLength - 2) = CRCHi
        frame(frameLength - 1) = CRCLo

        Return (frame)

    End Function

#End Region

End Class '------------- End of ConnectionForm ---------------
