Partial Module Calcul

    ''' <summary>
    ''' Computes the mix limits for the standard edition held in .EN206, the selected exposure
    ''' classes and the maximum aggregate size Dmax. Nothing is returned: every result is written
    ''' into a field of the shared Beton object. Dmax defaults to 20, where every binder factor
    ''' below is exactly 1. A call without Dmax therefore gets the base table contents, for example
    ''' 280 for XC3/XC4.
    ''' </summary>
    Public Sub Calcul_ValeursLimitesBeton(ByRef Verif As Boolean, Optional Dmax As Double = 20)
        With Beton
            ' Only the two editions below set exposure limits. Any other .EN206 value goes
            ' straight to the chloride step, leaving every other EN206_* field unchanged.
            Select Case .EN206
                Case VERSION.EN_206_2012
                    ' When X0 is set, the whole Else part is skipped, so no XC, XS, XD, XF or XA
                    ' limit applies even if those flags are also set. This path assigns only the
                    ' binder content and the addition caps. EN206_EC, EN206_Cl and EN206_TeneurAir
                    ' keep whatever values Beton already holds.
                    If .X0_ClassExpo Then
                        ' The minimum binder content is a base value (150 here) times a factor
                        ' that falls linearly with Dmax between breakpoints. The factor is 1.10 at
                        ' 12.5 or below, 1.075 at 14, 1.05 at 16, 1.00 at 20, 0.975 at 22.4, 0.95
                        ' at 25 and 0.90 at 31.5 and above. Adjacent pieces give the same value at
                        ' each breakpoint, so there are no jumps. Select Case takes the first
                        ' matching Case, so a Dmax exactly on a breakpoint uses the lower segment.
                        ' Example: Dmax 18 gives 150 × (1 + 0.05 × 2/4) = 153.75, and Dmax 28
                        ' gives 150 × (0.95 − 0.05 × 3/6.5) ≈ 139.0.
                        Select Case Dmax
                            Case Is <= 12.5
                                ' 165 is 150 × 1.10, the value the 14 segment reaches at Dmax
                                ' 12.5, so the flat part joins the slope.
                                .EN206_TeneurLiant = 165
                            Case Is <= 14
                                .EN206_TeneurLiant = 150 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                            Case Is <= 16
                                .EN206_TeneurLiant = 150 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                            Case Is <= 20
                                .EN206_TeneurLiant = 150 * (1 + 0.05 * ((20 - Dmax) / 4))
                            Case Is <= 22.4
                                .EN206_TeneurLiant = 150 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                            Case Is <= 25
                                .EN206_TeneurLiant = 150 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                            Case Is <= 31.5
                                .EN206_TeneurLiant = 150 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                            ' The last Case tests Is > 31.5 and not Case Else. A NaN Dmax fails
                            ' every comparison, matches no Case and leaves EN206_TeneurLiant as it
                            ' was. A zero or negative Dmax falls into the first Case and gets the
                            ' 1.10 factor.
                            Case Is > 31.5
                                ' 135 is 150 × 0.90, the value the 31.5 segment ends on.
                                .EN206_TeneurLiant = 135
                        End Select
                        ' These caps are assigned outright, not merged with Math.Min, because no
                        ' other class block runs on the X0 path.
                        .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Cal = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Sil = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                    Else
                        ' XC1/XC2 and XC3/XC4 assign their limits outright, and they must run
                        ' before the other families. The XS, XD, XF and XA blocks below only
                        ' tighten the current values with Math.Min or Math.Max. If a tightening
                        ' block were moved above this one, its result would be overwritten here.
                        ' If no XC flag is set, the tightening starts from whatever Beton already
                        ' holds. XC1/XC2 wins over XC3/XC4 when both are set, because of the
                        ' ElseIf.
                        If .XC1 Or .XC2 Then
                            .EN206_EC = 0.65 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = 20 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' Base 260: 286 at Dmax ≤ 12.5, 273 at 16, 260 at 20, 247 at 25, 234
                            ' above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    .EN206_TeneurLiant = 286
                                Case Is <= 14
                                    .EN206_TeneurLiant = 260 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    .EN206_TeneurLiant = 260 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    .EN206_TeneurLiant = 260 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    .EN206_TeneurLiant = 260 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    .EN206_TeneurLiant = 260 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    .EN206_TeneurLiant = 260 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    .EN206_TeneurLiant = 234
                            End Select
                            ' These nested single-line Ifs apply the 300 floor only when OuvrageBP
                            ' is set, and they can only raise the content. Example: Dmax 20 gives
                            ' 260, raised to 300. Dmax 10 gives 286, also raised to 300.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300

                        ElseIf .XC3 Or .XC4 Then
                            .EN206_EC = 0.6 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = 25 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' Base 280: 308 at Dmax ≤ 12.5, 294 at 16, 280 at 20, 266 at 25, 252
                            ' above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    .EN206_TeneurLiant = 308
                                Case Is <= 14
                                    .EN206_TeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    .EN206_TeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    .EN206_TeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    .EN206_TeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    .EN206_TeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    .EN206_TeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    .EN206_TeneurLiant = 252
                            End Select
                            ' With base 280, the content exceeds 300 only for Dmax below about
                            ' 14.3 (factor above 1.0714). For larger aggregate, OuvrageBP sets it
                            ' to exactly 300. Example: Dmax 14 gives 280 × 1.075 = 301, kept as
                            ' is.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        End If

                        ' Each family's ElseIf chain picks one class: XS1/XS2 before XS3. Its
                        ' limits are merged into the current values. Math.Min applies to the
                        ' ceilings (EN206_EC and the addition caps) and Math.Max to the lower
                        ' bounds (EN206_Cl and the binder content). So for each field the
                        ' strictest class among those selected wins. Example: XC4 sets EC 0.6, XS1
                        ' lowers it to 0.55, and XF4 would then lower it to 0.45.
                        If .XS1 Or .XS2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            ' In this edition, XS classes cap CV and LM at 0.15 and Cal at 0.05.
                            ' These are tighter than the 0.3 and 0.25 that XC sets, so Math.Min
                            ' lowers them.
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' This variable is declared inside the block, so it holds 0 until a
                            ' Case assigns it. With a NaN Dmax no Case matches, and the Math.Max
                            ' below keeps the current content.
                            Dim LimiteTeneurLiant As Double
                            ' Same factor curve, base 330: 363 at Dmax ≤ 12.5, 330 at 20, 313.5 at
                            ' 25, 297 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            ' The floor of this class only raises the content set by XC. Example:
                            ' XC3 at Dmax 20 gives 280, and XS1 raises it to 330.
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XS3 is reached only when neither XS1 nor XS2 is set. It tightens EC to
                        ' 0.5 and lifts EN206_Cl to at least 35.
                        ElseIf .XS3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 350: 385 at Dmax ≤ 12.5, 350 at 20, 332.5 at 25, 315 above
                            ' 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' XD1 is tested before XD2 and XD3, so only the first set flag of this
                        ' family applies. XD1 keeps the same addition caps as XC.
                        If .XD1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.6) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' XD1 reuses the XC3/XC4 base 280, so after XC3/XC4 it raises nothing
                            ' unless no XC flag was set.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 308
                                Case Is <= 14
                                    LimiteTeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 252
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                            ' Math.Max never lowers the content, and both XC floors in this
                            ' edition are already 300. So this floor only changes the result when
                            ' no XC flag was set and the XD1 limit stays below 300, that is for
                            ' Dmax above about 14.3.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        ' XD2 uses the XS1/XS2 values: EC 0.55, EN206_Cl at least 30, base 330.
                        ElseIf .XD2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XD3 uses the XS3 values: EC 0.5, EN206_Cl at least 35, base 350.
                        ElseIf .XD3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' XF1 is tested before XF2, XF3 and XF4. Only XF2, XF3 and XF4 set
                        ' EN206_TeneurAir to 4; every other class block sets 0.
                        If .XF1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.6) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 308
                                Case Is <= 14
                                    LimiteTeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 252
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                            ' Same situation as the XD1 floor: in this edition it only changes the
                            ' result when no XC flag was set and Dmax is above about 14.3.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        ElseIf .XF2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 et Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            Dim LimiteTeneurLiant As Double
                            ' Base 300: 330 at Dmax ≤ 12.5, 300 at 20, 285 at 25, 270 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 330
                                Case Is <= 14
                                    LimiteTeneurLiant = 300 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 300 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 300 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 300 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 300 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 300 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 270
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XF3 differs from XF2 only in EN206_Cl (30 instead of 25) and the binder
                        ' base (315 instead of 300).
                        ElseIf .XF3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018   et Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            Dim LimiteTeneurLiant As Double
                            ' 347 and 284 are 315 × 1.10 = 346.5 and 315 × 0.90 = 283.5, rounded
                            ' to whole numbers. Dmax 20 gives 315, and Dmax 25 gives 299.25.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 347
                                Case Is <= 14
                                    LimiteTeneurLiant = 315 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 315 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 315 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 315 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 315 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 315 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 284
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XF4 has the lowest EC of the XF family (0.45) and caps Cal and Sil at
                        ' 0.05, CV and LM at 0.15.
                        ElseIf .XF4 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.45) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018            And  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018            And  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            Dim LimiteTeneurLiant As Double
                            ' Base 340: 374 at Dmax ≤ 12.5, 340 at 20, 323 at 25, 306 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 374
                                Case Is <= 14
                                    LimiteTeneurLiant = 340 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 340 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 340 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 340 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 340 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 340 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 306
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' In this edition, XA1 and XA2 cap CV and LM at 0.15 when Sulfates is set
                        ' and at 0.3 otherwise. XA3 does not read Sulfates.
                        If .XA1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            If .Sulfates Then
                                .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe XA3 Tableau L'ENV206 CDC TC Sulfates
                            Else
                                .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe XA1 Tableau L'ENV206 CDC TC 
                            End If

                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            ' Math.Min with 0 leaves these caps at 0 whatever earlier classes
                            ' allowed, so no Cal or Sil addition passes for XA1 to XA3.
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            If .Sulfates Then
                                .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) '& Annexe XA3 Tableau L'ENV206 CDC TC Sulfates
                            Else
                                .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) '& Annexe XA1 Tableau L'ENV206 CDC TC Sulfates
                            End If


                            Dim LimiteTeneurLiant As Double
                            ' Same base 330 as XS1/XS2 and XD2.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XA2 tightens EC to 0.5 and lifts EN206_Cl to at least 35, with the same
                        ' Sulfates split as XA1.
                        ElseIf .XA2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe ne considère que les sulfates Tableau L'ENV206 CDC TC
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            If .Sulfates Then
                                .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe ne considère que les sulfates Tableau L'ENV206 CDC TC
                            Else
                                .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe XA1 Tableau L'ENV206 CDC TC 
                            End If

                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe XA1 à XA3 Tableau L'ENV206 CDC TC 
                            If .Sulfates Then
                                .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) '& Annexe ne considère que les sulfates Tableau L'ENV206 CDC TC
                            Else
                                .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) '& Annexe XA1 Tableau L'ENV206 CDC TC Sulfates
                            End If


                            Dim LimiteTeneurLiant As Double
                            ' Base 350, as for XS3 and XD3.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XA3 is the strictest class in this edition: EC 0.45, EN206_Cl at least
                        ' 40, and only FS keeps a non-zero cap (0.1).
                        ElseIf .XA3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.45) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 40) 'Tableau TERRE CRUE
                            ' The fixed 385 is applied before the Dmax curve, so the result is the
                            ' larger of 385 and 385 × factor. Example: Dmax 10 gives 424, while
                            ' Dmax 25 keeps 385 instead of 365.75.
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, 385) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal = Math.Min(.EN206_A_AC_Cal, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 385: 424 and 347 are 385 × 1.10 = 423.5 and 385 × 0.90 = 346.5,
                            ' rounded to whole numbers.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 424
                                Case Is <= 14
                                    LimiteTeneurLiant = 385 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 385 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 385 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 385 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 385 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 385 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 347
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If
                    End If

                ' This branch has the same structure and binder tables as the 2012 branch, with
                ' more addition caps: MK, Cal split into Cal_A and Cal_B, and a second set of
                ' _CEMII caps. EN206_A_AC_Cal is not assigned in this branch, and these extra
                ' fields are not assigned in the 2012 branch. Each of those fields keeps its
                ' previous value when the other edition runs.
                Case VERSION.EN_206_2012_NA_2016
                    If .X0_ClassExpo Then
                        ' The same curve and base 150 as the 2012 X0 path. Dmax 16 gives 157.5.
                        Select Case Dmax
                            Case Is <= 12.5
                                .EN206_TeneurLiant = 165
                            Case Is <= 14
                                .EN206_TeneurLiant = 150 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                            Case Is <= 16
                                .EN206_TeneurLiant = 150 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                            Case Is <= 20
                                .EN206_TeneurLiant = 150 * (1 + 0.05 * ((20 - Dmax) / 4))
                            Case Is <= 22.4
                                .EN206_TeneurLiant = 150 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                            Case Is <= 25
                                .EN206_TeneurLiant = 150 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                            Case Is <= 31.5
                                .EN206_TeneurLiant = 150 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                            Case Is > 31.5
                                .EN206_TeneurLiant = 135
                        End Select
                        ' The X0 caps are assigned outright here too. No class block follows on
                        ' this path to tighten them.
                        .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_MK = 0.15 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Cal_A = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Cal_B = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Sil = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_CV_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_FS_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_MK_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_LM_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Cal_A_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                        .EN206_A_AC_Sil_CEMII = 0 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                    Else
                        ' As in the 2012 branch, XC assigns every field outright. The blocks below
                        ' only tighten, so this block must stay first.
                        If .XC1 Or .XC2 Then
                            .EN206_EC = 0.65 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = 20 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = 0.15 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' Sil_CEMII starts at 0. Every later block merges with Math.Min, so it
                            ' can never rise above 0 in this branch.
                            .EN206_A_AC_Sil_CEMII = 0 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' Base 260: 286 at Dmax ≤ 12.5, 260 at 20, 234 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    .EN206_TeneurLiant = 286
                                Case Is <= 14
                                    .EN206_TeneurLiant = 260 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    .EN206_TeneurLiant = 260 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    .EN206_TeneurLiant = 260 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    .EN206_TeneurLiant = 260 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    .EN206_TeneurLiant = 260 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    .EN206_TeneurLiant = 260 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    .EN206_TeneurLiant = 234
                            End Select
                            ' In this edition the OuvrageBP floor for XC1/XC2 is 280, while
                            ' XC3/XC4 and the 2012 branch use 300. With base 260, the content
                            ' already reaches 280 only for Dmax below about 13.9 (factor above
                            ' 1.0769). At Dmax 14, 260 × 1.075 = 279.5 is raised to 280.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 280 Then .EN206_TeneurLiant = 280

                        ' XC3/XC4 is skipped when XC1 or XC2 matched. It lowers EC to 0.6 and sets
                        ' EN206_Cl to 25.
                        ElseIf .XC3 Or .XC4 Then
                            .EN206_EC = 0.6 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = 25 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = 0.15 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = 0.3 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = 0.25 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = 0.2 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = 0.1 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = 0 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' Base 280: 308 at Dmax ≤ 12.5, 280 at 20, 252 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    .EN206_TeneurLiant = 308
                                Case Is <= 14
                                    .EN206_TeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    .EN206_TeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    .EN206_TeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    .EN206_TeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    .EN206_TeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    .EN206_TeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    .EN206_TeneurLiant = 252
                            End Select
                            ' The same 300 floor as in the 2012 branch. With base 280 it only
                            ' raises the content for Dmax above about 14.3.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        End If

                        ' Unlike the 2012 branch, XS keeps the CV and LM caps at 0.3 here (0.15
                        ' there). It cuts Cal_A and Cal_B to 0.05 and Sil to 0.15.
                        If .XS1 Or .XS2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            ' For XS classes Cal_A_CEMII drops to 0, while CV, FS, MK and LM keep
                            ' their CEM II caps.
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 330: 363 at Dmax ≤ 12.5, 330 at 20, 297 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XS3 has the same caps as XS1/XS2 but EC 0.5, EN206_Cl at least 35 and
                        ' base 350.
                        ElseIf .XS3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' XD1 keeps the XC caps unchanged (Cal_A 0.3, Cal_B 0.25, Sil 0.25,
                        ' Cal_A_CEMII 0.1), so only EC, EN206_Cl and the binder content can move.
                        If .XD1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.6) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 308
                                Case Is <= 14
                                    LimiteTeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 252
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                            ' Math.Max never lowers the content, so this floor only adds something
                            ' when the XC floor was 280 (XC1/XC2) or no XC flag was set. Example:
                            ' XC1 + XD1 + OuvrageBP at Dmax 20. XC gives 260, raised to 280. XD1
                            ' gives Max(280, 280) = 280. This floor then raises it to 300.
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        ' XD2 and XD3 cut Cal_A, Cal_B and Cal_A_CEMII as XS does. They have no
                        ' OuvrageBP floor of their own, since their bases are 330 and 350.
                        ElseIf .XD2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ElseIf .XD3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' XF1 matches XD1 in every limit, including the OuvrageBP floor that
                        ' follows.
                        If .XF1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.6) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 308
                                Case Is <= 14
                                    LimiteTeneurLiant = 280 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 280 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 280 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 280 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 280 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 280 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 252
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                            If .OuvrageBP Then If .EN206_TeneurLiant < 300 Then .EN206_TeneurLiant = 300
                        ' XF2 caps Cal_A at 0.25 (0.3 for XC) and Sil at 0.2. It also sets 4 for
                        ' entrained air.
                        ElseIf .XF2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 25) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 300: 330 at Dmax ≤ 12.5, 300 at 20, 270 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 330
                                Case Is <= 14
                                    LimiteTeneurLiant = 300 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 300 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 300 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 300 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 300 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 300 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 270
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ElseIf .XF3 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.25) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 Et  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 315: 347 and 284 are 346.5 and 283.5 rounded to whole numbers.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 347
                                Case Is <= 14
                                    LimiteTeneurLiant = 315 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 315 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 315 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 315 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 315 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 315 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 284
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XF4 drops CV_CEMII and LM_CEMII to 0 and Cal_A, Cal_B and Sil to 0.05.
                        ' FS_CEMII and MK_CEMII keep 0.1.
                        ElseIf .XF4 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.45) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 4
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 And  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 And  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0.05) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018      And  Exemple Fiche n°1 31 CDC Terre Crue formulation béton allégé par perlite
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            ' Base 340: 374 at Dmax ≤ 12.5, 340 at 20, 306 above 31.5.
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 374
                                Case Is <= 14
                                    LimiteTeneurLiant = 340 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 340 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 340 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 340 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 340 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 340 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 306
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If

                        ' In this edition the XA classes do not read Sulfates. Cal_A, Cal_B and
                        ' Sil go to 0, while CV and LM keep 0.3.
                        If .XA1 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.55) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 30) 'Tableau TERRE CRUE 
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 363
                                Case Is <= 14
                                    LimiteTeneurLiant = 330 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 330 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 330 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 330 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 330 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 330 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 297
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ' XA2 tightens EC to 0.5 and lifts EN206_Cl to at least 35. Its addition
                        ' caps are those of XA1.
                        ElseIf .XA2 Then
                            .EN206_EC = Math.Min(.EN206_EC, 0.5) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 35) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 385
                                Case Is <= 14
                                    LimiteTeneurLiant = 350 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 350 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 350 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 350 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 350 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 350 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 315
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        ElseIf .XA3 Then
                            ' There is no fixed 385 here, unlike the 2012 XA3 block. The base is
                            ' 360, so Dmax 25 gives 342 and Dmax 10 gives 396.
                            .EN206_EC = Math.Min(.EN206_EC, 0.45) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_Cl = Math.Max(.EN206_Cl, 40) 'Tableau TERRE CRUE
                            .EN206_TeneurAir = 0
                            .EN206_A_AC_CV = Math.Min(.EN206_A_AC_CV, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_FS = Math.Min(.EN206_A_AC_FS, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_MK = Math.Min(.EN206_A_AC_MK, 0.15) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_LM = Math.Min(.EN206_A_AC_LM, 0.3) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_A = Math.Min(.EN206_A_AC_Cal_A, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Cal_B = Math.Min(.EN206_A_AC_Cal_B, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil = Math.Min(.EN206_A_AC_Sil, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_CV_CEMII = Math.Min(.EN206_A_AC_CV_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_FS_CEMII = Math.Min(.EN206_A_AC_FS_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_MK_CEMII = Math.Min(.EN206_A_AC_MK_CEMII, 0.1) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_LM_CEMII = Math.Min(.EN206_A_AC_LM_CEMII, 0.2) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018 ***
                            .EN206_A_AC_Cal_A_CEMII = Math.Min(.EN206_A_AC_Cal_A_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            .EN206_A_AC_Sil_CEMII = Math.Min(.EN206_A_AC_Sil_CEMII, 0) 'Annexe Nationale France EN 206 CDC TERRE CRUE 2018
                            Dim LimiteTeneurLiant As Double
                            Select Case Dmax
                                Case Is <= 12.5
                                    LimiteTeneurLiant = 396
                                Case Is <= 14
                                    LimiteTeneurLiant = 360 * (1.075 + 0.025 * ((14 - Dmax) / 1.5))
                                Case Is <= 16
                                    LimiteTeneurLiant = 360 * (1.05 + 0.025 * ((16 - Dmax) / 2))
                                Case Is <= 20
                                    LimiteTeneurLiant = 360 * (1 + 0.05 * ((20 - Dmax) / 4))
                                Case Is <= 22.4
                                    LimiteTeneurLiant = 360 * (1 - 0.025 * ((Dmax - 20) / (22.4 - 20)))
                                Case Is <= 25
                                    LimiteTeneurLiant = 360 * (0.975 - 0.025 * ((Dmax - 22.4) / (25 - 22.4)))
                                Case Is <= 31.5
                                    LimiteTeneurLiant = 360 * (0.95 - 0.05 * ((Dmax - 25) / (31.5 - 25)))
                                Case Is > 31.5
                                    LimiteTeneurLiant = 324
                            End Select
                            .EN206_TeneurLiant = Math.Max(.EN206_TeneurLiant, LimiteTeneurLiant)
                        End If
                    End If
            End Select

            ' This step runs for every .EN206 value, including ones the Select above does not
            ' handle. The order sets the precedence: OuvrageBP (0.2) overrides the cement type,
            ' and TypeDeCiment.CEMII_C_M (0.65) overrides the formulation check.
            If .OuvrageBP Then
                .EN206_TeneurChlorure = 0.2
            Else
                ' .Ciment is read only when OuvrageBP is false.
                If .Ciment.Type = TypeDeCiment.CEMII_C_M Then
                    .EN206_TeneurChlorure = 0.65
                Else
                    If .Formulation = TypeDeFormulation.EN_206_Simplifie Then
                        ' This is an exact comparison on a Double. Only a DensiteFerraillage of
                        ' exactly 0 gets 1; any other value, however small or even negative, gets
                        ' 0.4.
                        If .DensiteFerraillage = 0 Then
                            .EN206_TeneurChlorure = 1
                        Else
                            .EN206_TeneurChlorure = 0.4
                        End If
                    Else
                        ' Non-simplified formulations get 0.4 regardless of DensiteFerraillage.
                        .EN206_TeneurChlorure = 0.4
                    End If
                End If
            End If
        End With
    End Sub
End Module
