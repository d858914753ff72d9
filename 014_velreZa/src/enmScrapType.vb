' Fetch kinds by RefreshType1 (attype and atpart joined) whose rows go to medicareinfo or medicineinfo.
Public Enum enmScrapType
    ecMonthFromMoneyAss102_AWoori_Exp = 69
    ecMonthFromMBPrint_KB_Exp = 610
    ecMOnthFromMoneyAss_Aus_Exp = 611
End Enum
