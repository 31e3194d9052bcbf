' Adds to the Form1 window class two enumerations, resultOrder and resultOrderX100, whose members
' take implicit Integer values counted from zero in declaration order.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no explicit values, TestTemp is 0, TestSql is 6 and the last member, Test232c, is 40;
    ''' inserting or moving a member renumbers every member after it.
    ''' </summary>
    Public Enum resultOrder
        TestTemp
        TestFreq
        TestPowH
        TestPowM
        TestPowL
        TestDev
        TestSql
        TestSmt
        TestSmt2
        TestCS
        TestBER
        TestAgc
        Test1KHZ
        TestObw
        TestAcprH
        TestAcprM
        TestAcprL
        TestHarmH
        TestHarmM
        TestHarmL
        TestFskError
        TestPlus3
        TestPlus1
        TestMinus1
        TestMinus3
        TestFreqRx
        TestBER26V
        TestDev2
        TestBERbt
        TestBatt
        TestCurrent
        TestDevBT
        TestFskErrorBT
        TestPlus3BT
        TestPlus1BT
        TestMinus1BT
        TestMinus3BT
        TestATT
        Test1kHzEMS97
        Test1kHz4pole
        Test232c
    End Enum

    ''' <summary>
    ''' Numbered separately from resultOrder and starting again at 0, so wfmSense is 0, fmDist is 10
    ''' and clockShiftOn is 65, and the two enums reuse the same integer values.
    ''' </summary>
    Public Enum resultOrderX100
        wfmSense
        wfmSmeter
        fmBand1Sense
        fmBand2Sense
        fmBand3Sense
        fmBand4Sense
        nfmBand1Sense
        nfmBand2Sense
        nfmBand3Sense
        nfmBand4Sense
        fmDist
        fmSN
        extAF
        ctcss
        dcs
        fmBand1sql
        fmBand1smt
        fmBand2sql
        fmBand2smt
        fmBand3sql
        fmBand3smt
        fmBand4sql
        fmBand4smt
        nfmBand1sql
        nfmBand1smt
        nfmBand2sql
        nfmBand2smt
        nfmBand3sql
        nfmBand3smt
        nfmBand4sql
        nfmBand4smt
        amBand1Sense
        amBand2Sense
        amBand3Sense
        amBand4Sense
        amBand1sql
        amBand1smt
        amBand2sql
        amBand2smt
        amBand3sql
        amBand3smt
        amBand4sql
        amBand4smt
        berT98band1
        berT98band2
        berT98band3
        berT98band4
        berT98free
        berQPSKband1
        berQPSKband2
        berQPSKband3
        berQPSKband4
        berQPSKfree
        digBand1sql
        digBand1smt
        digBand2sql
        digBand2smt
        digBand3sql
        digBand3smt
        digBand4sql
        digBand4smt
        ''' <summary>
        ''' att is 61, after the 60 band entries, so adding a member anywhere above it shifts att
        ''' through clockShiftOn.
        ''' </summary>
        att
        atton
        fcount
        clockShift
        clockShiftOn
    End Enum
End Class
