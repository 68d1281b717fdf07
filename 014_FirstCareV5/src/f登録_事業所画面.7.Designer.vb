Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f登録_事業所画面))
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.base対象サービス.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.baseサービス種類リスト, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.住所.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel地域区分.SuspendLayout()
        Me.panel事業区分.SuspendLayout()
        Me.panel生活保護法指定.SuspendLayout()
        Me.baseサービス種類別プロパティ.SuspendLayout()
        Me.Tlpサービス種類プロパティ.SuspendLayout()
        Me.grp34_介護予防療養指導.SuspendLayout()
        Me.GroupBox97.SuspendLayout()
        Me.Panel370.SuspendLayout()
        Me.Panel371.SuspendLayout()
        Me.Panel373.SuspendLayout()
        Me.grp31_療養指導.SuspendLayout()
        Me.GroupBox112.SuspendLayout()
        Me.Panel382.SuspendLayout()
        Me.Panel383.SuspendLayout()
        Me.Panel384.SuspendLayout()
        Me.grp2B_予防短期介護医療院.SuspendLayout()
        Me.GroupBox99.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox111.SuspendLayout()
        Me.Panel451.SuspendLayout()
        Me.Panel347.SuspendLayout()
        Me.Panel328.SuspendLayout()
        Me.Panel344.SuspendLayout()
        Me.Panel332.SuspendLayout()
        Me.Panel333.SuspendLayout()
        Me.Panel334.SuspendLayout()
        Me.Panel335.SuspendLayout()
        Me.Panel336.SuspendLayout()
        Me.Panel337.SuspendLayout()
        Me.Panel338.SuspendLayout()
        Me.Panel341.SuspendLayout()
        Me.Panel342.SuspendLayout()
        Me.Panel343.SuspendLayout()
        Me.grp2A_短期介護医療院.SuspendLayout()
        Me.GroupBox94.SuspendLayout()
        Me.GroupBox95.SuspendLayout()
        Me.GroupBox96.SuspendLayout()
        Me.Panel450.SuspendLayout()
        Me.Panel346.SuspendLayout()
        Me.Panel340.SuspendLayout()
        Me.Panel345.SuspendLayout()
        Me.Panel320.SuspendLayout()
        Me.Panel321.SuspendLayout()
        Me.Panel322.SuspendLayout()
        Me.Panel323.SuspendLayout()
        Me.Panel324.SuspendLayout()
        Me.Panel325.SuspendLayout()
        Me.Panel326.SuspendLayout()
        Me.Panel327.SuspendLayout()
        Me.Panel329.SuspendLayout()
        Me.Panel330.SuspendLayout()
        Me.Panel331.SuspendLayout()
        Me.grp27_短期特定施設.SuspendLayout()
        Me.GroupBox64.SuspendLayout()
        Me.GroupBox68.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.Panel438.SuspendLayout()
        Me.Panel379.SuspendLayout()
        Me.Panel271.SuspendLayout()
        Me.Panel229.SuspendLayout()
        Me.Panel234.SuspendLayout()
        Me.Panel235.SuspendLayout()
        Me.grp79_短期看護小規模.SuspendLayout()
        Me.GroupBox98.SuspendLayout()
        Me.Panel449.SuspendLayout()
        Me.Panel78.SuspendLayout()
        Me.Panel177.SuspendLayout()
        Me.Panel197.SuspendLayout()
        Me.GroupBox100.SuspendLayout()
        Me.grp67_予防福祉用具.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.Panel158.SuspendLayout()
        Me.Panel159.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.grp77_看護小規模多機能.SuspendLayout()
        Me.GroupBox84.SuspendLayout()
        Me.Panel448.SuspendLayout()
        Me.Panel397.SuspendLayout()
        Me.Panel396.SuspendLayout()
        Me.Panel395.SuspendLayout()
        Me.Panel295.SuspendLayout()
        Me.Panel294.SuspendLayout()
        Me.Panel293.SuspendLayout()
        Me.Panel291.SuspendLayout()
        Me.Panel232.SuspendLayout()
        Me.Panel231.SuspendLayout()
        Me.Panel236.SuspendLayout()
        Me.Panel233.SuspendLayout()
        Me.Panel238.SuspendLayout()
        Me.GroupBox82.SuspendLayout()
        Me.GroupBox83.SuspendLayout()
        Me.grp76_定期巡回随時訪問介護看護.SuspendLayout()
        Me.GroupBox89.SuspendLayout()
        Me.GroupBox86.SuspendLayout()
        Me.GroupBox87.SuspendLayout()
        Me.GroupBox88.SuspendLayout()
        Me.Panel447.SuspendLayout()
        Me.Panel280.SuspendLayout()
        Me.Panel279.SuspendLayout()
        Me.Panel240.SuspendLayout()
        Me.Panel239.SuspendLayout()
        Me.Panel244.SuspendLayout()
        Me.Panel245.SuspendLayout()
        Me.Panel248.SuspendLayout()
        Me.Panel249.SuspendLayout()
        Me.Panel250.SuspendLayout()
        Me.grp66_予防通所リハ.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.Panel114.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.Panel431.SuspendLayout()
        Me.Panel385.SuspendLayout()
        Me.Panel380.SuspendLayout()
        Me.Panel277.SuspendLayout()
        Me.Panel221.SuspendLayout()
        Me.Panel154.SuspendLayout()
        Me.Panel54.SuspendLayout()
        Me.Panel155.SuspendLayout()
        Me.Panel55.SuspendLayout()
        Me.Panel57.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Panel66.SuspendLayout()
        Me.grp16_通所リハ.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.Panel85.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Panel149.SuspendLayout()
        Me.Panel150.SuspendLayout()
        Me.Panel151.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.Panel430.SuspendLayout()
        Me.Panel369.SuspendLayout()
        Me.Panel268.SuspendLayout()
        Me.Panel266.SuspendLayout()
        Me.Panel263.SuspendLayout()
        Me.Panel262.SuspendLayout()
        Me.Panel261.SuspendLayout()
        Me.Panel204.SuspendLayout()
        Me.Panel153.SuspendLayout()
        Me.Panel152.SuspendLayout()
        Me.Panel58.SuspendLayout()
        Me.Panel60.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.grp17_福祉用具.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.Panel156.SuspendLayout()
        Me.Panel157.SuspendLayout()
        Me.Panel56.SuspendLayout()
        Me.grp23_短期医療.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel436.SuspendLayout()
        Me.Panel414.SuspendLayout()
        Me.Panel413.SuspendLayout()
        Me.Panel207.SuspendLayout()
        Me.Panel172.SuspendLayout()
        Me.Panel171.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.grp75_予防小規模多機能.SuspendLayout()
        Me.GroupBox73.SuspendLayout()
        Me.GroupBox74.SuspendLayout()
        Me.Panel446.SuspendLayout()
        Me.Panel391.SuspendLayout()
        Me.Panel288.SuspendLayout()
        Me.Panel227.SuspendLayout()
        Me.Panel193.SuspendLayout()
        Me.Panel100.SuspendLayout()
        Me.grp24_予防短期入所.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.Panel433.SuspendLayout()
        Me.Panel387.SuspendLayout()
        Me.Panel388.SuspendLayout()
        Me.Panel389.SuspendLayout()
        Me.Panel386.SuspendLayout()
        Me.Panel278.SuspendLayout()
        Me.Panel208.SuspendLayout()
        Me.Panel164.SuspendLayout()
        Me.Panel47.SuspendLayout()
        Me.Panel163.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.grp73_小規模多機能.SuspendLayout()
        Me.GroupBox77.SuspendLayout()
        Me.Panel445.SuspendLayout()
        Me.Panel390.SuspendLayout()
        Me.Panel286.SuspendLayout()
        Me.Panel285.SuspendLayout()
        Me.Panel284.SuspendLayout()
        Me.Panel225.SuspendLayout()
        Me.Panel190.SuspendLayout()
        Me.Panel189.SuspendLayout()
        Me.Panel101.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox76.SuspendLayout()
        Me.grp25_予防短期老健.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel435.SuspendLayout()
        Me.Panel417.SuspendLayout()
        Me.Panel409.SuspendLayout()
        Me.Panel408.SuspendLayout()
        Me.Panel170.SuspendLayout()
        Me.Panel209.SuspendLayout()
        Me.Panel169.SuspendLayout()
        Me.Panel168.SuspendLayout()
        Me.Panel120.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel121.SuspendLayout()
        Me.Panel122.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.grp71_夜間訪問.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.Panel444.SuspendLayout()
        Me.Panel184.SuspendLayout()
        Me.Panel186.SuspendLayout()
        Me.Panel187.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.grp65_予防通所介護.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.Panel113.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.Panel275.SuspendLayout()
        Me.Panel220.SuspendLayout()
        Me.Panel219.SuspendLayout()
        Me.Panel148.SuspendLayout()
        Me.Panel147.SuspendLayout()
        Me.Panel74.SuspendLayout()
        Me.Panel102.SuspendLayout()
        Me.Panel103.SuspendLayout()
        Me.Panel104.SuspendLayout()
        Me.Panel105.SuspendLayout()
        Me.grpA8_通所型サービス独自定額.SuspendLayout()
        Me.GroupBox92.SuspendLayout()
        Me.Panel319.SuspendLayout()
        Me.GroupBox93.SuspendLayout()
        Me.grp69_予防短期小規模.SuspendLayout()
        Me.GroupBox104.SuspendLayout()
        Me.Panel443.SuspendLayout()
        Me.Panel144.SuspendLayout()
        Me.Panel180.SuspendLayout()
        Me.Panel200.SuspendLayout()
        Me.GroupBox105.SuspendLayout()
        Me.grp63_予防訪問看護.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.Panel272.SuspendLayout()
        Me.Panel142.SuspendLayout()
        Me.Panel143.SuspendLayout()
        Me.Panel141.SuspendLayout()
        Me.Panel77.SuspendLayout()
        Me.Panel81.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.grp64_予防訪問リハ.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.Panel358.SuspendLayout()
        Me.Panel357.SuspendLayout()
        Me.Panel353.SuspendLayout()
        Me.Panel354.SuspendLayout()
        Me.Panel355.SuspendLayout()
        Me.Panel356.SuspendLayout()
        Me.Panel273.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.grp68_短期小規模.SuspendLayout()
        Me.GroupBox101.SuspendLayout()
        Me.Panel442.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.grpA7_通所型サービス独自定率.SuspendLayout()
        Me.GroupBox90.SuspendLayout()
        Me.Panel318.SuspendLayout()
        Me.GroupBox91.SuspendLayout()
        Me.grp13_訪問看護.SuspendLayout()
        Me.grp訪問看護_医療保険.SuspendLayout()
        Me.Panel242.SuspendLayout()
        Me.Panel241.SuspendLayout()
        Me.Panel195.SuspendLayout()
        Me.Panel194.SuspendLayout()
        Me.Panel115.SuspendLayout()
        Me.Panel123.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.Panel246.SuspendLayout()
        Me.Panel251.SuspendLayout()
        Me.Panel139.SuspendLayout()
        Me.Panel140.SuspendLayout()
        Me.Panel137.SuspendLayout()
        Me.Panel76.SuspendLayout()
        Me.Panel79.SuspendLayout()
        Me.Panel83.SuspendLayout()
        Me.grp14_訪問リハ.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.Panel350.SuspendLayout()
        Me.Panel351.SuspendLayout()
        Me.Panel352.SuspendLayout()
        Me.Panel254.SuspendLayout()
        Me.Panel253.SuspendLayout()
        Me.Panel252.SuspendLayout()
        Me.Panel145.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.grp38_短期痴呆共同.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel440.SuspendLayout()
        Me.Panel211.SuspendLayout()
        Me.Panel178.SuspendLayout()
        Me.Panel176.SuspendLayout()
        Me.Panel175.SuspendLayout()
        Me.Panel108.SuspendLayout()
        Me.Panel109.SuspendLayout()
        Me.Panel110.SuspendLayout()
        Me.grpA6_通所型サービス独自.SuspendLayout()
        Me.GroupBox119.SuspendLayout()
        Me.Panel307.SuspendLayout()
        Me.GroupBox120.SuspendLayout()
        Me.GroupBox121.SuspendLayout()
        Me.Panel426.SuspendLayout()
        Me.Panel419.SuspendLayout()
        Me.Panel308.SuspendLayout()
        Me.Panel309.SuspendLayout()
        Me.Panel310.SuspendLayout()
        Me.Panel311.SuspendLayout()
        Me.Panel312.SuspendLayout()
        Me.Panel313.SuspendLayout()
        Me.Panel314.SuspendLayout()
        Me.Panel315.SuspendLayout()
        Me.Panel316.SuspendLayout()
        Me.Panel317.SuspendLayout()
        Me.grp39_介護予防短期痴呆共同.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.Panel441.SuspendLayout()
        Me.Panel179.SuspendLayout()
        Me.Panel212.SuspendLayout()
        Me.Panel181.SuspendLayout()
        Me.Panel182.SuspendLayout()
        Me.Panel111.SuspendLayout()
        Me.Panel112.SuspendLayout()
        Me.grp22_短期老健.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel434.SuspendLayout()
        Me.Panel416.SuspendLayout()
        Me.Panel411.SuspendLayout()
        Me.Panel410.SuspendLayout()
        Me.Panel206.SuspendLayout()
        Me.Panel167.SuspendLayout()
        Me.Panel166.SuspendLayout()
        Me.Panel165.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.GroupBox85.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grp28_短期地域特定施設.SuspendLayout()
        Me.GroupBox79.SuspendLayout()
        Me.GroupBox80.SuspendLayout()
        Me.GroupBox81.SuspendLayout()
        Me.Panel439.SuspendLayout()
        Me.Panel392.SuspendLayout()
        Me.Panel290.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel230.SuspendLayout()
        Me.grp62_予防訪問入浴.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.Panel422.SuspendLayout()
        Me.Panel134.SuspendLayout()
        Me.Panel128.SuspendLayout()
        Me.Panel129.SuspendLayout()
        Me.Panel130.SuspendLayout()
        Me.Panel80.SuspendLayout()
        Me.grp26_予防短期医療.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel437.SuspendLayout()
        Me.Panel415.SuspendLayout()
        Me.Panel412.SuspendLayout()
        Me.Panel210.SuspendLayout()
        Me.Panel174.SuspendLayout()
        Me.Panel173.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.grp12_訪問入浴.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.Panel421.SuspendLayout()
        Me.Panel199.SuspendLayout()
        Me.Panel127.SuspendLayout()
        Me.Panel126.SuspendLayout()
        Me.Panel125.SuspendLayout()
        Me.Panel84.SuspendLayout()
        Me.grp61_予防訪問介護.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.Panel213.SuspendLayout()
        Me.Panel135.SuspendLayout()
        Me.Panel136.SuspendLayout()
        Me.Panel215.SuspendLayout()
        Me.Panel138.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.grp74_予防認知通所.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox67.SuspendLayout()
        Me.Panel428.SuspendLayout()
        Me.Panel393.SuspendLayout()
        Me.Panel224.SuspendLayout()
        Me.Panel192.SuspendLayout()
        Me.Panel191.SuspendLayout()
        Me.Panel86.SuspendLayout()
        Me.Panel89.SuspendLayout()
        Me.Panel91.SuspendLayout()
        Me.Panel92.SuspendLayout()
        Me.Panel94.SuspendLayout()
        Me.Panel95.SuspendLayout()
        Me.grp72_認知通所.SuspendLayout()
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.Panel427.SuspendLayout()
        Me.Panel394.SuspendLayout()
        Me.Panel223.SuspendLayout()
        Me.Panel188.SuspendLayout()
        Me.Panel185.SuspendLayout()
        Me.Panel90.SuspendLayout()
        Me.Panel93.SuspendLayout()
        Me.Panel96.SuspendLayout()
        Me.Panel97.SuspendLayout()
        Me.Panel98.SuspendLayout()
        Me.Panel99.SuspendLayout()
        Me.grp21_短期入所.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Panel432.SuspendLayout()
        Me.grp利用定員.SuspendLayout()
        Me.Panel376.SuspendLayout()
        Me.Panel377.SuspendLayout()
        Me.Panel378.SuspendLayout()
        Me.Panel375.SuspendLayout()
        Me.Panel374.SuspendLayout()
        Me.Panel372.SuspendLayout()
        Me.Panel270.SuspendLayout()
        Me.Panel269.SuspendLayout()
        Me.Panel205.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.Panel162.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel161.SuspendLayout()
        Me.Panel160.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel53.SuspendLayout()
        Me.grp11_訪問介護.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.Panel420.SuspendLayout()
        Me.Panel349.SuspendLayout()
        Me.Panel348.SuspendLayout()
        Me.Panel198.SuspendLayout()
        Me.Panel196.SuspendLayout()
        Me.Panel133.SuspendLayout()
        Me.Panel131.SuspendLayout()
        Me.Panel132.SuspendLayout()
        Me.Panel87.SuspendLayout()
        Me.Panel88.SuspendLayout()
        Me.grp43_居宅介護支援.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel339.SuspendLayout()
        Me.Panel381.SuspendLayout()
        Me.Panel243.SuspendLayout()
        Me.Panel183.SuspendLayout()
        Me.Panel124.SuspendLayout()
        Me.Panel106.SuspendLayout()
        Me.Panel107.SuspendLayout()
        Me.grp46_予防居宅介護支援.SuspendLayout()
        Me.grpケアプラン委託手数料2019年9月まで.SuspendLayout()
        Me.grpケアプラン委託手数料.SuspendLayout()
        Me.grp15_通所介護.SuspendLayout()
        Me.base通所介護_施設区分.SuspendLayout()
        Me.panel平成32年度_通所施設区分.SuspendLayout()
        Me.panel平成31年度_通所施設区分.SuspendLayout()
        Me.panel平成30年度_通所施設区分.SuspendLayout()
        Me.base通所介護_施設区分履歴情報.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.Panel59.SuspendLayout()
        Me.base通所介護_割引.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.Panel423.SuspendLayout()
        Me.Panel368.SuspendLayout()
        Me.Panel367.SuspendLayout()
        Me.Panel366.SuspendLayout()
        Me.Panel365.SuspendLayout()
        Me.Panel363.SuspendLayout()
        Me.Panel364.SuspendLayout()
        Me.Panel361.SuspendLayout()
        Me.Panel362.SuspendLayout()
        Me.Panel359.SuspendLayout()
        Me.Panel360.SuspendLayout()
        Me.Panel256.SuspendLayout()
        Me.Panel255.SuspendLayout()
        Me.Panel203.SuspendLayout()
        Me.Panel146.SuspendLayout()
        Me.Panel67.SuspendLayout()
        Me.Panel69.SuspendLayout()
        Me.Panel70.SuspendLayout()
        Me.Panel71.SuspendLayout()
        Me.Panel72.SuspendLayout()
        Me.Panel73.SuspendLayout()
        Me.Panel75.SuspendLayout()
        Me.Panel258.SuspendLayout()
        Me.Panel259.SuspendLayout()
        Me.grpAF_介護予防ケアマネジメント.SuspendLayout()
        Me.grpケアプラン委託手数料_AF2019年9月まで.SuspendLayout()
        Me.grpケアプラン委託手数料_AF.SuspendLayout()
        Me.grpA5_通所型サービスみなし.SuspendLayout()
        Me.GroupBox108.SuspendLayout()
        Me.Panel218.SuspendLayout()
        Me.GroupBox109.SuspendLayout()
        Me.GroupBox110.SuspendLayout()
        Me.Panel425.SuspendLayout()
        Me.Panel418.SuspendLayout()
        Me.Panel222.SuspendLayout()
        Me.Panel226.SuspendLayout()
        Me.Panel228.SuspendLayout()
        Me.Panel237.SuspendLayout()
        Me.Panel247.SuspendLayout()
        Me.Panel257.SuspendLayout()
        Me.Panel260.SuspendLayout()
        Me.Panel264.SuspendLayout()
        Me.Panel265.SuspendLayout()
        Me.Panel267.SuspendLayout()
        Me.grpA1訪問型サービスみなし.SuspendLayout()
        Me.GroupBox106.SuspendLayout()
        Me.Panel452.SuspendLayout()
        Me.Panel201.SuspendLayout()
        Me.Panel202.SuspendLayout()
        Me.Panel214.SuspendLayout()
        Me.Panel216.SuspendLayout()
        Me.Panel217.SuspendLayout()
        Me.GroupBox107.SuspendLayout()
        Me.grpA2訪問型サービス独自.SuspendLayout()
        Me.GroupBox116.SuspendLayout()
        Me.Panel453.SuspendLayout()
        Me.Panel276.SuspendLayout()
        Me.Panel281.SuspendLayout()
        Me.Panel282.SuspendLayout()
        Me.Panel305.SuspendLayout()
        Me.Panel306.SuspendLayout()
        Me.GroupBox113.SuspendLayout()
        Me.grp78_地域密着型通所介護.SuspendLayout()
        Me.GroupBox115.SuspendLayout()
        Me.Panel274.SuspendLayout()
        Me.GroupBox117.SuspendLayout()
        Me.GroupBox118.SuspendLayout()
        Me.Panel429.SuspendLayout()
        Me.Panel403.SuspendLayout()
        Me.Panel398.SuspendLayout()
        Me.Panel404.SuspendLayout()
        Me.Panel283.SuspendLayout()
        Me.Panel405.SuspendLayout()
        Me.Panel399.SuspendLayout()
        Me.Panel402.SuspendLayout()
        Me.Panel287.SuspendLayout()
        Me.Panel401.SuspendLayout()
        Me.Panel406.SuspendLayout()
        Me.Panel407.SuspendLayout()
        Me.Panel303.SuspendLayout()
        Me.Panel289.SuspendLayout()
        Me.Panel400.SuspendLayout()
        Me.Panel292.SuspendLayout()
        Me.Panel296.SuspendLayout()
        Me.Panel297.SuspendLayout()
        Me.Panel299.SuspendLayout()
        Me.Panel300.SuspendLayout()
        Me.Panel301.SuspendLayout()
        Me.Panel302.SuspendLayout()
        Me.Panel304.SuspendLayout()
        Me.Panel298.SuspendLayout()
        Me.panel地域区分ほか.SuspendLayout()
        CType(Me.base非表示用, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.アイコン自社, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel119.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel68.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1135, 711)
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(744, 77)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Size = New System.Drawing.Size(74, 22)
        Me.btn新規作成.TabIndex = 16
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規"
        Me.btn新規作成.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(939, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Tag = "有効フラグ,varchar,1,反"
        Me.CheckBox1.Text = "無効"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(904, 77)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 22)
        Me.Button3.TabIndex = 18
        Me.Button3.Tag = "削除"
        Me.Button3.Text = "削除"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(824, 77)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 22)
        Me.Button2.TabIndex = 17
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.ネームプレート_8_登録
        Me.PictureBox2.Location = New System.Drawing.Point(18, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(712, 57)
        Me.PictureBox2.TabIndex = 109
        Me.PictureBox2.TabStop = False
        '
        'lbl名称_見出し
        '
        Me.lbl名称_見出し.AutoSize = True
        Me.lbl名称_見出し.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lbl名称_見出し.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称_見出し.Location = New System.Drawing.Point(26, 70)
        Me.lbl名称_見出し.Name = "lbl名称_見出し"
        Me.lbl名称_見出し.Size = New System.Drawing.Size(33, 13)
        Me.lbl名称_見出し.TabIndex = 122
        Me.lbl名称_見出し.Text = "名称"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkFAX送信対象)
        Me.Panel1.Controls.Add(Me.base対象サービス)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt名称ふりがな)
        Me.Panel1.Controls.Add(Me.txt名称)
        Me.Panel1.Controls.Add(Me.MyTel3)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.MyTel1)
        Me.Panel1.Controls.Add(Me.txt事業所番号)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.住所)
        Me.Panel1.Location = New System.Drawing.Point(29, 119)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(945, 194)
        Me.Panel1.TabIndex = 0
        '
        'chkFAX送信対象
        '
        Me.chkFAX送信対象.Location = New System.Drawing.Point(292, 84)
        Me.chkFAX送信対象.Name = "chkFAX送信対象"
        Me.chkFAX送信対象.Size = New System.Drawing.Size(160, 16)
        Me.chkFAX送信対象.TabIndex = 203
        Me.chkFAX送信対象.Tag = "FAX送信対象フラグ,varchar,1"
        Me.chkFAX送信対象.Text = "「楽らくNetFax」送信対象"
        Me.chkFAX送信対象.UseVisualStyleBackColor = True
        '
        'base対象サービス
        '
        Me.base対象サービス.Controls.Add(Me.txtサービス種類別事業所名99)
        Me.base対象サービス.Controls.Add(Me.chkサービス99)
        Me.base対象サービス.Controls.Add(Me.Panel14)
        Me.base対象サービス.Location = New System.Drawing.Point(489, 9)
        Me.base対象サービス.Name = "base対象サービス"
        Me.base対象サービス.Size = New System.Drawing.Size(449, 180)
        Me.base対象サービス.TabIndex = 202
        Me.base対象サービス.TabStop = False
        Me.base対象サービス.Text = "提供対象サービス"
        '
        'txtサービス種類別事業所名99
        '
        Me.txtサービス種類別事業所名99.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサービス種類別事業所名99.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtサービス種類別事業所名99.Location = New System.Drawing.Point(154, 157)
        Me.txtサービス種類別事業所名99.MaxLength = 25
        Me.txtサービス種類別事業所名99.Name = "txtサービス種類別事業所名99"
        Me.txtサービス種類別事業所名99.Size = New System.Drawing.Size(264, 19)
        Me.txtサービス種類別事業所名99.TabIndex = 209
        Me.txtサービス種類別事業所名99.Tag = ""
        '
        'chkサービス99
        '
        Me.chkサービス99.Location = New System.Drawing.Point(15, 159)
        Me.chkサービス99.Name = "chkサービス99"
        Me.chkサービス99.Size = New System.Drawing.Size(133, 16)
        Me.chkサービス99.TabIndex = 208
        Me.chkサービス99.Text = "保険外サービス"
        Me.chkサービス99.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.txtサービス種類別事業所名1)
        Me.Panel14.Controls.Add(Me.lblサービス名1)
        Me.Panel14.Controls.Add(Me.scrlサービス種類リスト)
        Me.Panel14.Controls.Add(Me.cmbレベル1)
        Me.Panel14.Controls.Add(Me.chkサービス1)
        Me.Panel14.Controls.Add(Me.Label19)
        Me.Panel14.Controls.Add(Me.Label33)
        Me.Panel14.Controls.Add(Me.PictureBox3)
        Me.Panel14.Controls.Add(Me.baseサービス種類リスト)
        Me.Panel14.Location = New System.Drawing.Point(8, 21)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(433, 136)
        Me.Panel14.TabIndex = 194
        '
        'txtサービス種類別事業所名1
        '
        Me.txtサービス種類別事業所名1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサービス種類別事業所名1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtサービス種類別事業所名1.Location = New System.Drawing.Point(146, 22)
        Me.txtサービス種類別事業所名1.Name = "txtサービス種類別事業所名1"
        Me.txtサービス種類別事業所名1.Size = New System.Drawing.Size(264, 19)
        Me.txtサービス種類別事業所名1.TabIndex = 195
        Me.txtサービス種類別事業所名1.Tag = ""
        '
        'lblサービス名1
        '
        Me.lblサービス名1.Location = New System.Drawing.Point(20, 23)
        Me.lblサービス名1.Name = "lblサービス名1"
        Me.lblサービス名1.Size = New System.Drawing.Size(132, 16)
        Me.lblサービス名1.TabIndex = 207
        Me.lblサービス名1.Text = "43.居宅介護支援"
        Me.lblサービス名1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'scrlサービス種類リスト
        '
        Me.scrlサービス種類リスト.Location = New System.Drawing.Point(414, 20)
        Me.scrlサービス種類リスト.Name = "scrlサービス種類リスト"
        Me.scrlサービス種類リスト.Size = New System.Drawing.Size(16, 114)
        Me.scrlサービス種類リスト.TabIndex = 206
        '
        'cmbレベル1
        '
        Me.cmbレベル1.FormattingEnabled = True
        Me.cmbレベル1.Location = New System.Drawing.Point(368, 21)
        Me.cmbレベル1.Name = "cmbレベル1"
        Me.cmbレベル1.Size = New System.Drawing.Size(42, 20)
        Me.cmbレベル1.TabIndex = 200
        Me.cmbレベル1.Visible = False
        '
        'chkサービス1
        '
        Me.chkサービス1.Location = New System.Drawing.Point(7, 23)
        Me.chkサービス1.Name = "chkサービス1"
        Me.chkサービス1.Size = New System.Drawing.Size(16, 16)
        Me.chkサービス1.TabIndex = 183
        Me.chkサービス1.Text = "43.居宅介護支援"
        Me.chkサービス1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(39, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 12)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "サービス名"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(189, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(124, 12)
        Me.Label33.TabIndex = 180
        Me.Label33.Text = "サービス毎の事業所名称"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(430, 19)
        Me.PictureBox3.TabIndex = 182
        Me.PictureBox3.TabStop = False
        '
        'baseサービス種類リスト
        '
        Me.baseサービス種類リスト.Location = New System.Drawing.Point(1, 19)
        Me.baseサービス種類リスト.Name = "baseサービス種類リスト"
        Me.baseサービス種類リスト.Size = New System.Drawing.Size(410, 114)
        Me.baseサービス種類リスト.TabIndex = 205
        Me.baseサービス種類リスト.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(175, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "（数字10桁）"
        '
        'txt名称ふりがな
        '
        Me.txt名称ふりがな.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名称ふりがな.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名称ふりがな.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt名称ふりがな.Location = New System.Drawing.Point(68, 31)
        Me.txt名称ふりがな.Name = "txt名称ふりがな"
        Me.txt名称ふりがな.Size = New System.Drawing.Size(409, 19)
        Me.txt名称ふりがな.TabIndex = 2
        Me.txt名称ふりがな.Tag = "名称_ﾌﾘｶﾞﾅ,varchar,100"
        '
        'txt名称
        '
        Me.txt名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt名称.Location = New System.Drawing.Point(68, 51)
        Me.txt名称.Name = "txt名称"
        Me.txt名称.Size = New System.Drawing.Size(409, 23)
        Me.txt名称.TabIndex = 1
        Me.txt名称.Tag = "名称,varchar,100"
        '
        'MyTel3
        '
        Me.MyTel3._My電話番号 = ""
        Me.MyTel3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel3.Location = New System.Drawing.Point(192, 81)
        Me.MyTel3.Name = "MyTel3"
        Me.MyTel3.Size = New System.Drawing.Size(85, 20)
        Me.MyTel3.TabIndex = 8
        Me.MyTel3.Tag = "FAX,varchar,18"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(22, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "名称"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(165, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 12)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "FAX"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(22, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "事業所番号"
        '
        'MyTel1
        '
        Me.MyTel1._My電話番号 = ""
        Me.MyTel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel1.Location = New System.Drawing.Point(68, 80)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(85, 20)
        Me.MyTel1.TabIndex = 7
        Me.MyTel1.Tag = "TEL,varchar,18"
        '
        'txt事業所番号
        '
        Me.txt事業所番号.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt事業所番号.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt事業所番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt事業所番号.Location = New System.Drawing.Point(88, 9)
        Me.txt事業所番号.MaxLength = 10
        Me.txt事業所番号.Name = "txt事業所番号"
        Me.txt事業所番号.Size = New System.Drawing.Size(80, 20)
        Me.txt事業所番号.TabIndex = 0
        Me.txt事業所番号.Tag = "事業所番号,varchar,10"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(41, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 133
        Me.Label4.Text = "TEL"
        '
        '住所
        '
        Me.住所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.住所.Controls.Add(Me.MyYubin1)
        Me.住所.Controls.Add(Me.hist都道府県)
        Me.住所.Controls.Add(Me.hist市区町村)
        Me.住所.Controls.Add(Me.txt住所2)
        Me.住所.Controls.Add(Me.txt住所１)
        Me.住所.Controls.Add(Me.Label3)
        Me.住所.Location = New System.Drawing.Point(35, 104)
        Me.住所.Name = "住所"
        Me.住所.Size = New System.Drawing.Size(365, 79)
        Me.住所.TabIndex = 11
        Me.住所.TabStop = False
        Me.住所.Text = "住所"
        '
        'MyYubin1
        '
        Me.MyYubin1._My郵便番号 = ""
        Me.MyYubin1._p入力_住所 = Me.txt住所１
        Me.MyYubin1._p入力_市区町村 = Me.hist市区町村
        Me.MyYubin1._p入力_都道府県 = Me.hist都道府県
        Me.MyYubin1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyYubin1.is郵便番号住所取得可能 = False
        Me.MyYubin1.Location = New System.Drawing.Point(38, 11)
        Me.MyYubin1.Name = "MyYubin1"
        Me.MyYubin1.Size = New System.Drawing.Size(63, 20)
        Me.MyYubin1.TabIndex = 23
        Me.MyYubin1.Tag = "住所_郵便番号,varchar,8"
        '
        'txt住所１
        '
        Me.txt住所１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所１.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所１.Location = New System.Drawing.Point(38, 33)
        Me.txt住所１.Name = "txt住所１"
        Me.txt住所１.Size = New System.Drawing.Size(314, 20)
        Me.txt住所１.TabIndex = 4
        Me.txt住所１.Tag = "住所_その他,varchar,100"
        '
        'hist市区町村
        '
        Me.hist市区町村._MyMax漢字文字数 = 0
        Me.hist市区町村._Myかな漢字モード = True
        Me.hist市区町村._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村._Myツールチップ = Nothing
        Me.hist市区町村._Myデータ取得または設定 = ""
        Me.hist市区町村._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村.BackColor = System.Drawing.Color.White
        Me.hist市区町村.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村.Location = New System.Drawing.Point(198, 11)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村.TabIndex = 3
        Me.hist市区町村.Tag = "住所_市区町村,varchar,25"
        '
        'hist都道府県
        '
        Me.hist都道府県._MyMax漢字文字数 = 0
        Me.hist都道府県._Myかな漢字モード = True
        Me.hist都道府県._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県._Myツールチップ = Nothing
        Me.hist都道府県._Myデータ取得または設定 = ""
        Me.hist都道府県._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県.BackColor = System.Drawing.Color.White
        Me.hist都道府県.Location = New System.Drawing.Point(109, 11)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県.TabIndex = 2
        Me.hist都道府県.Tag = "住所_都道府県,varchar,25"
        '
        'txt住所2
        '
        Me.txt住所2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所2.Location = New System.Drawing.Point(38, 54)
        Me.txt住所2.Name = "txt住所2"
        Me.txt住所2.Size = New System.Drawing.Size(314, 20)
        Me.txt住所2.TabIndex = 4
        Me.txt住所2.Tag = "住所_その他2,varchar,100"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "〒"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox7.Location = New System.Drawing.Point(86, 139)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(263, 20)
        Me.TextBox7.TabIndex = 10
        Me.TextBox7.Tag = "eメール,varchar,100"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox5.Location = New System.Drawing.Point(86, 114)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(263, 20)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.Tag = "HomePage,varchar,200"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MyHistoryCombo2)
        Me.GroupBox4.Controls.Add(Me.MyHistoryCombo1)
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.MyTel9)
        Me.GroupBox4.Controls.Add(Me.MyTel11)
        Me.GroupBox4.Controls.Add(Me.MyTel12)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.MyTel15)
        Me.GroupBox4.Controls.Add(Me.MyTel10)
        Me.GroupBox4.Controls.Add(Me.MyTel8)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 21)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(453, 83)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "主担当・副担当"
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2._MyMax漢字文字数 = 25
        Me.MyHistoryCombo2._Myかな漢字モード = True
        Me.MyHistoryCombo2._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo2._Myツールチップ = Nothing
        Me.MyHistoryCombo2._Myデータ取得または設定 = ""
        Me.MyHistoryCombo2._Myヒストリ項目名 = "肩書き"
        Me.MyHistoryCombo2.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(21, 36)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(78, 20)
        Me.MyHistoryCombo2.TabIndex = 0
        Me.MyHistoryCombo2.Tag = "担当_1_肩書き,varchar,25"
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1._MyMax漢字文字数 = 25
        Me.MyHistoryCombo1._Myかな漢字モード = True
        Me.MyHistoryCombo1._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo1._Myツールチップ = Nothing
        Me.MyHistoryCombo1._Myデータ取得または設定 = ""
        Me.MyHistoryCombo1._Myヒストリ項目名 = "肩書き"
        Me.MyHistoryCombo1.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(21, 57)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(78, 20)
        Me.MyHistoryCombo1.TabIndex = 5
        Me.MyHistoryCombo1.Tag = "担当_2_肩書き,varchar,25"
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox9.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox9.Location = New System.Drawing.Point(99, 56)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(88, 20)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.Tag = "担当_2_氏名,varchar,25"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox4.Location = New System.Drawing.Point(99, 36)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(88, 20)
        Me.TextBox4.TabIndex = 1
        Me.TextBox4.Tag = "担当_1_氏名,varchar,25"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(47, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "役職"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(133, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "氏名"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(376, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 12)
        Me.Label36.TabIndex = 207
        Me.Label36.Text = "携帯TEL"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(304, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 12)
        Me.Label31.TabIndex = 205
        Me.Label31.Text = "FAX"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(221, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 12)
        Me.Label29.TabIndex = 203
        Me.Label29.Text = "TEL"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(21, 17)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(425, 19)
        Me.PictureBox4.TabIndex = 216
        Me.PictureBox4.TabStop = False
        '
        'MyTel9
        '
        Me.MyTel9._My電話番号 = ""
        Me.MyTel9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel9.Location = New System.Drawing.Point(358, 57)
        Me.MyTel9.Name = "MyTel9"
        Me.MyTel9.Size = New System.Drawing.Size(88, 20)
        Me.MyTel9.TabIndex = 9
        Me.MyTel9.Tag = "担当_2_携帯,varchar,18"
        '
        'MyTel11
        '
        Me.MyTel11._My電話番号 = ""
        Me.MyTel11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel11.Location = New System.Drawing.Point(273, 57)
        Me.MyTel11.Name = "MyTel11"
        Me.MyTel11.Size = New System.Drawing.Size(85, 20)
        Me.MyTel11.TabIndex = 8
        Me.MyTel11.Tag = "担当_2_FAX,varchar,18"
        '
        'MyTel12
        '
        Me.MyTel12._My電話番号 = ""
        Me.MyTel12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel12.Location = New System.Drawing.Point(187, 57)
        Me.MyTel12.Name = "MyTel12"
        Me.MyTel12.Size = New System.Drawing.Size(86, 20)
        Me.MyTel12.TabIndex = 7
        Me.MyTel12.Tag = "担当_2_TEL,varchar,18"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(4, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 12)
        Me.Label38.TabIndex = 210
        Me.Label38.Text = "副"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(4, 40)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 12)
        Me.Label37.TabIndex = 209
        Me.Label37.Text = "主"
        '
        'MyTel15
        '
        Me.MyTel15._My電話番号 = ""
        Me.MyTel15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel15.Location = New System.Drawing.Point(358, 36)
        Me.MyTel15.Name = "MyTel15"
        Me.MyTel15.Size = New System.Drawing.Size(88, 20)
        Me.MyTel15.TabIndex = 4
        Me.MyTel15.Tag = "担当_1_携帯,varchar,18"
        '
        'MyTel10
        '
        Me.MyTel10._My電話番号 = ""
        Me.MyTel10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel10.Location = New System.Drawing.Point(273, 36)
        Me.MyTel10.Name = "MyTel10"
        Me.MyTel10.Size = New System.Drawing.Size(85, 20)
        Me.MyTel10.TabIndex = 3
        Me.MyTel10.Tag = "担当_1_FAX,varchar,18"
        '
        'MyTel8
        '
        Me.MyTel8._My電話番号 = ""
        Me.MyTel8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel8.Location = New System.Drawing.Point(187, 36)
        Me.MyTel8.Name = "MyTel8"
        Me.MyTel8.Size = New System.Drawing.Size(86, 20)
        Me.MyTel8.TabIndex = 2
        Me.MyTel8.Tag = "担当_1_TEL,varchar,18"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(477, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 12)
        Me.Label30.TabIndex = 200
        Me.Label30.Text = "備考"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox2.Location = New System.Drawing.Point(509, 18)
    End Sub

End Class
