' Holds one set of figures as public Double fields, each starting at zero and read or written
' directly by other code, with no methods or checks of its own. The fields fall into blocks that
' share the Y1_ prefix and a category segment. Within a block they mostly repeat the same
' measures: count, units, cost total, insurance claim, public-expense claim and user share. With
' Option Strict Off, a value assigned from a string or Object is converted implicitly at run time,
' so a non-numeric value raises an InvalidCastException only at the moment of assignment.
Option Strict Off
Option Explicit On

''' <summary>
''' Adds no members to cRecord beyond these fields, and nothing here overrides or calls the base
''' class.
''' </summary>
Public Class cPrintData様式1
	Inherits cRecord
    ''' <summary>
    ''' Counts, units and money amounts are all stored as Double and nothing here rounds them, so
    ''' whole numbers stay exact only while they remain below 2^53.
    ''' </summary>
    Public Y1_提供_サービス費用件数 As Double
    Public Y1_提供_サービス費用単位数 As Double
    Public Y1_提供_サービス費用費用合計 As Double
    Public Y1_提供_サービス費用保険請求額 As Double
    Public Y1_提供_サービス費用公費請求額 As Double
    Public Y1_提供_サービス費用利用者負担 As Double
    ''' <summary>
    ''' The 支援 block has only four measures; unlike the blocks above and below it, it has no
    ''' public-expense claim or user share field.
    ''' </summary>
    Public Y1_支援_サービス費用件数 As Double
    Public Y1_支援_サービス費用単位数 As Double
    Public Y1_支援_サービス費用費用合計 As Double
    Public Y1_支援_サービス費用保険請求額 As Double
    Public Y1_総合事業_サービス費用件数 As Double
    Public Y1_総合事業_サービス費用単位数 As Double
    Public Y1_総合事業_サービス費用費用合計 As Double
    Public Y1_総合事業_サービス費用保険請求額 As Double
    Public Y1_総合事業_サービス費用公費請求額 As Double
    Public Y1_総合事業_サービス費用利用者負担 As Double
    Public Y1_介護予防ケアマネ_サービス費用件数 As Double
    Public Y1_介護予防ケアマネ_サービス費用単位数 As Double
    Public Y1_介護予防ケアマネ_サービス費用費用合計 As Double
    Public Y1_介護予防ケアマネ_サービス費用保険請求額 As Double
    Public Y1_介護予防ケアマネ_サービス費用公費請求額 As Double
    Public Y1_介護予防ケアマネ_サービス費用利用者負担 As Double
    ''' <summary>
    ''' This block has no units field and lists its measures in a different order: count, cost
    ''' total, user share, public-expense claim, insurance claim. Keep that in mind when mapping
    ''' fields by position.
    ''' </summary>
    Public Y1_特定入所者介護サービス費等件数 As Double
    Public Y1_特定入所者介護サービス費等費用合計 As Double
    Public Y1_特定入所者介護サービス費等利用者負担 As Double
    Public Y1_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_特定入所者介護サービス費等保険請求額 As Double
    ''' <summary>
    ''' The 合計 fields are plain storage: nothing here sums the category blocks into them, so they
    ''' hold only what the caller assigns.
    ''' </summary>
    Public Y1_合計_サービス費用件数 As Double
    Public Y1_合計_サービス費用単位数 As Double
    Public Y1_合計_サービス費用費用合計 As Double
    Public Y1_合計_サービス費用保険請求額 As Double
    Public Y1_合計_サービス費用公費請求額 As Double
    Public Y1_合計_サービス費用利用者負担 As Double
    Public Y1_合計_特定入所者介護サービス費等件数 As Double
    ''' <summary>
    ''' The total-days field appears only in this total block; no per-category block has a matching
    ''' field.
    ''' </summary>
    Public Y1_合計_特定入所者介護サービス費等延べ日数 As Double
    Public Y1_合計_特定入所者介護サービス費等費用合計 As Double
    Public Y1_合計_特定入所者介護サービス費等利用者負担 As Double
    Public Y1_合計_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_合計_特定入所者介護サービス費等保険請求額 As Double
    ''' <summary>
    ''' From here on, every service-cost block keeps only count, units, cost total and
    ''' public-expense claim, with no insurance claim or user share.
    ''' </summary>
    Public Y1_生保12_提供_サービス費用件数 As Double
    Public Y1_生保12_提供_サービス費用単位数 As Double
    Public Y1_生保12_提供_サービス費用費用合計 As Double
    Public Y1_生保12_提供_サービス費用公費請求額 As Double
    Public Y1_生保12_特定入所者介護サービス費等件数 As Double
    Public Y1_生保12_特定入所者介護サービス費等費用合計 As Double
    Public Y1_生保12_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_生保12_支援_サービス費用件数 As Double
    Public Y1_生保12_支援_サービス費用単位数 As Double
    Public Y1_生保12_支援_サービス費用費用合計 As Double
    Public Y1_生保12_支援_サービス費用公費請求額 As Double
    Public Y1_生保12_総合事業_サービス費用件数 As Double
    Public Y1_生保12_総合事業_サービス費用単位数 As Double
    Public Y1_生保12_総合事業_サービス費用費用合計 As Double
    Public Y1_生保12_総合事業_サービス費用公費請求額 As Double
    Public Y1_生保12_介護予防ケアマネ_サービス費用件数 As Double
    Public Y1_生保12_介護予防ケアマネ_サービス費用単位数 As Double
    Public Y1_生保12_介護予防ケアマネ_サービス費用費用合計 As Double
    Public Y1_生保12_介護予防ケアマネ_サービス費用公費請求額 As Double
    Public Y1_結核34_サービス費用件数 As Double
    Public Y1_結核34_サービス費用単位数 As Double
    Public Y1_結核34_サービス費用費用合計 As Double
    Public Y1_結核34_サービス費用公費請求額 As Double
    Public Y1_結核35_サービス費用件数 As Double
    Public Y1_結核35_サービス費用単位数 As Double
    Public Y1_結核35_サービス費用費用合計 As Double
    Public Y1_結核35_サービス費用公費請求額 As Double
    Public Y1_障自通院21_サービス費用件数 As Double
    Public Y1_障自通院21_サービス費用単位数 As Double
    Public Y1_障自通院21_サービス費用費用合計 As Double
    Public Y1_障自通院21_サービス費用公費請求額 As Double
    Public Y1_障自更生15_サービス費用件数 As Double
    Public Y1_障自更生15_サービス費用単位数 As Double
    Public Y1_障自更生15_サービス費用費用合計 As Double
    Public Y1_障自更生15_サービス費用公費請求額 As Double
    Public Y1_原爆一般19_サービス費用件数 As Double
    Public Y1_原爆一般19_サービス費用単位数 As Double
    Public Y1_原爆一般19_サービス費用費用合計 As Double
    Public Y1_原爆一般19_サービス費用公費請求額 As Double
    Public Y1_特定疾患51_サービス費用件数 As Double
    Public Y1_特定疾患51_サービス費用単位数 As Double
    Public Y1_特定疾患51_サービス費用費用合計 As Double
    Public Y1_特定疾患51_サービス費用公費請求額 As Double
    Public Y1_障害57_サービス費用件数 As Double
    Public Y1_障害57_サービス費用単位数 As Double
    Public Y1_障害57_サービス費用費用合計 As Double
    Public Y1_障害57_サービス費用公費請求額 As Double
    Public Y1_被爆者助成81_サービス費用件数 As Double
    Public Y1_被爆者助成81_サービス費用単位数 As Double
    Public Y1_被爆者助成81_サービス費用費用合計 As Double
    Public Y1_被爆者助成81_サービス費用公費請求額 As Double
    Public Y1_被爆体験者86_サービス費用件数 As Double
    Public Y1_被爆体験者86_サービス費用単位数 As Double
    Public Y1_被爆体験者86_サービス費用費用合計 As Double
    Public Y1_被爆体験者86_サービス費用公費請求額 As Double
    Public Y1_有機ヒ素87_サービス費用件数 As Double
    Public Y1_有機ヒ素87_サービス費用単位数 As Double
    Public Y1_有機ヒ素87_サービス費用費用合計 As Double
    Public Y1_有機ヒ素87_サービス費用公費請求額 As Double
    Public Y1_水俣メチル88_サービス費用件数 As Double
    Public Y1_水俣メチル88_サービス費用単位数 As Double
    Public Y1_水俣メチル88_サービス費用費用合計 As Double
    Public Y1_水俣メチル88_サービス費用公費請求額 As Double
    Public Y1_石綿66_サービス費用件数 As Double
    Public Y1_石綿66_サービス費用単位数 As Double
    Public Y1_石綿66_サービス費用費用合計 As Double
    Public Y1_石綿66_サービス費用公費請求額 As Double
    ''' <summary>
    ''' A few categories, this one included, add a three-field 特定入所者介護サービス費等 sub-block of count,
    ''' cost total and public-expense claim, with no units.
    ''' </summary>
    Public Y1_石綿66_特定入所者介護サービス費等件数 As Double
    Public Y1_石綿66_特定入所者介護サービス費等費用合計 As Double
    Public Y1_石綿66_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_障害58_サービス費用件数 As Double
    Public Y1_障害58_サービス費用単位数 As Double
    Public Y1_障害58_サービス費用費用合計 As Double
    Public Y1_障害58_サービス費用公費請求額 As Double
    Public Y1_障害58_特定入所者介護サービス費等件数 As Double
    Public Y1_障害58_特定入所者介護サービス費等費用合計 As Double
    Public Y1_障害58_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_残留法人25_サービス費用件数 As Double
    Public Y1_残留法人25_サービス費用単位数 As Double
    Public Y1_残留法人25_サービス費用費用合計 As Double
    Public Y1_残留法人25_サービス費用公費請求額 As Double
    Public Y1_残留法人25_特定入所者介護サービス費等件数 As Double
    Public Y1_残留法人25_特定入所者介護サービス費等費用合計 As Double
    Public Y1_残留法人25_特定入所者介護サービス費等公費請求額 As Double
    Public Y1_難病法54_サービス費用件数 As Double
    Public Y1_難病法54_サービス費用単位数 As Double
    Public Y1_難病法54_サービス費用費用合計 As Double
    Public Y1_難病法54_サービス費用公費請求額 As Double
    ''' <summary>
    ''' As with the 合計 block, these two public-expense totals are set by the caller; the class does
    ''' not add up the category claims.
    ''' </summary>
    Public Y1_公費合計_サービス費用公費請求額 As Double
    Public Y1_公費合計_特定入所者介護サービス費等公費請求額 As Double
End Class
