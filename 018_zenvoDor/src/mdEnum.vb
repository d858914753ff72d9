' Codes of dlgTradeLists; the values are those stored in the data file and used by the other parts.
Friend Enum enmAccountType ' accounttype.attype, as in getAccountTypeName
    ecCash = 1
    ecBank = 2
    ecCard = 3
    ecSecurities = 4
    ecMedicare = 6
    ecBusiness = 10
End Enum

Friend Enum ACCOUNTPART ' attype as setAccountType lists it
    BANK = 2
    EXPENSECARD = 3
    PREPAIDCARD = 4
End Enum

Friend Enum enMedicareType ' atpart of ecMedicare ledgers
    ecHealthCare_Su = 1
    ecHITA
    ecNEIS
    ecCategory
    ecWonho
    ecHealthCare_Bucheong
    ecHealthCare_Gae
    ecAUSBank
    ecKBExpense
    ecKBClinic
    ecKBCard_Exp
    ecAUSCard
End Enum

Friend Enum enmComputeMoney
    ecTotalMoney = 0
    ecReTotalMoney = 1
End Enum

Friend Enum TRADETYPE ' as getTradeType: 입금, 출금, 결제, 일시불
    INCOME = 0
    SPENDING = 1
    INTERNALCOME = 2
    INTERNALSPENDING = 3
End Enum

Friend Enum AUTOWORDCONDITION ' autokeyword.akwconditionidx: 포함할 때, 똑같을 때, 시작할 때, 끝날 때
    SEARCH = 0
    FULL = 1
    START = 2
End Enum

Friend Enum BALANCEPOS ' account.aibalancepos, the items of rgBalancePos
    NONE = 0
    TOP = 1
    TODAY = 2
End Enum

Friend Enum TRADEVALIDATE ' tradeinfo.tistatus
    NORMAL = 0
End Enum
