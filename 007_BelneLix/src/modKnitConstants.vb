''' <summary>
''' Constants, enums and layer numbers the knit drafting and navigation modules use and no part
''' declares. Garment types follow enumGarmentType (the value giGarmentType holds); layer numbers
''' follow the SetLayer/SetColor pairs in the drafting code (100 upper front ... 108 lower front,
''' 112 lower back, 131 yoke front); option values are the button indexes the option arrays use.
''' </summary>
Module modKnitConstants

#Region " Garment types and modules "

    Friend Const GARMENT_TYPE_SLOPER As Integer = 1
    Friend Const GARMENT_TYPE_BLOUSE As Integer = 2
    Friend Const GARMENT_TYPE_DRESS As Integer = 3
    Friend Const GARMENT_TYPE_JACKET As Integer = 4
    Friend Const GARMENT_TYPE_JUMPSUIT As Integer = 5
    Friend Const GARMENT_TYPE_PANT As Integer = 6
    Friend Const GARMENT_TYPE_SHEATH As Integer = 7
    Friend Const GARMENT_TYPE_SKIRT As Integer = 8
    Friend Const GARMENT_TYPE_ACCESSORIES As Integer = 9
    Friend Const GARMENT_TYPE_FOUNDATION As Integer = 10
    Friend Const GARMENT_TYPE_ACTIVEWEAR As Integer = 11
    Friend Const GARMENT_TYPE_SWIMWEAR As Integer = 12
    Friend Const GARMENT_TYPE_INFANT As Integer = 13
    Friend Const GARMENT_TYPE_TODDLER As Integer = 14

    ' Skirt kinds set into giGarmentType by the skirt and dress-skirt code
    Friend Const GT_A_Skirt As Integer = 20
    Friend Const GT_Wrap_Skirt As Integer = 8
    Friend Const GT_Dress_Skirt As Integer = 22

    ' udtGlobal.CameoModule (this program sets 8)
    Friend Const CAMEO_KNITWEAR As Integer = 8
    Friend Const CAMEO_SHIRTCOMPANY As Integer = 9
    Friend Const CAMEO_TE_SHIRT As Integer = 10

    ' udtGlobal.BodyType (0 women, as the path code's Case 0; 005 sets 2 for children)
    Friend Const BODY_TYPE_MEN As Integer = 1
    Friend Const BODY_TYPE_CHILDREN As Integer = 2

#End Region

#Region " Option indexes "

    Friend Const NUM_DARTS_0 As Integer = 0
    Friend Const NUM_DARTS_1 As Integer = 1
    Friend Const NUM_DARTS_2 As Integer = 2

    ' The screens' buttons: hem sweep 1 Straight, 2 Flared, 3 Tapered; hem shape 1 Straight, 3 V-Front,
    ' 4 V-Center (the drafts' 7 Shaped, 8 Box Pleat); hem treatment 0 None ... 6 Godets; inset panel 1 Front, 2 Back
    Friend Const SWEEP_STRAIGHT As Integer = 1
    Friend Const SWEEP_FLARE As Integer = 2

    Friend Const HEM_SHAPE_STRAIGHT As Integer = 1
    Friend Const HEM_SHAPE_FVEE As Integer = 3
    Friend Const HEM_SHAPE_CVEE As Integer = 4
    Friend Const HEM_SHAPE_FSHAPED As Integer = 7
    Friend Const HEM_SHAPE_BOX_PLEAT As Integer = 8

    Friend Const HEM_TREATMENT_NONE As Integer = 0
    Friend Const HEM_TREATMENT_GODET As Integer = 6

    Friend Const PANEL_STYLE_NONE As Integer = 0
    Friend Const PANEL_STYLE_SIDE_INSET As Integer = 1

    Friend Const INSET_STYLE_RECOMMEND_ALL As Integer = 1
    Friend Const INSET_STYLE_DISABLED As Integer = 2

    Friend Const TRAIN_STYLE_EXTENDED As Integer = 1

    Friend Const LENGTH_T_STo As Integer = 0
    Friend Const LENGTH_T_Tabard As Integer = 1

    ' giGarmentType of the yoked-skirt pieces
    Friend Const A_LINE As Integer = 30
    Friend Const CHEMISE As Integer = 31

    ' Lower and back closures of the yoked skirts
    Friend Const OPENEDGE As Integer = 1
    Friend Const ADJUSTABLEDART As Integer = 1
    Friend Const ZIPPER As Integer = 2
    Friend Const FOLD_OVER As Integer = 3

    ' giComponentFlag while a back yoke is drawn
    Friend Const BGRN_YOKE As Integer = 10

    ' Back dart styles
    Friend Const sl_ENGDARTNONE As Integer = 0
    Friend Const sl_ENGDARTBACKLOWARMSCYE As Integer = 1
    Friend Const sl_ENGDARTMIDWAISTLINE As Integer = 2
    Friend Const sl_ENGDARTBACKCURVEDARTS As Integer = 3
    Friend Const sl_ENGDARTBACKTWINDARTS As Integer = 4
    Friend Const sl_BACKSNOOKER As Integer = 5

#End Region

#Region " Layers "

    Friend Const lSkirtFront As Integer = 108
    Friend Const lSSSkirtFront As Integer = 109
    Friend Const lFSFrontLeft As Integer = 109
    Friend Const lFSSFrontLeft As Integer = 110
    Friend Const lCFrontRight As Integer = 111
    Friend Const lSkirtBack As Integer = 112
    Friend Const lSSSkirtBack As Integer = 113

    ' the skirt seam layers of the borrowed skirt seam routines (paired with colLFront/colLBack)
    Friend Const SkirtFrontSeamAllLayer As Integer = 108
    Friend Const SkirtBackSeamAllLayer As Integer = 112

    Friend colBTrain As Color = System.Drawing.Color.DarkOrange

#End Region

End Module

Friend Class CAMEO
    Friend Enum tagLayerID
        L_UFront = 100
        L_USFront = 102
        L_UBack = 104
        L_USBack = 105
        L_YFront = 131
    End Enum
End Class

''' <summary>The skirt pieces the dresses' hemlines (giComponentFlag) draft: LongSkirt the Skirt tab's (5).</summary>
Friend Enum ePatternPiece
    ShortSkirt
    LongSkirt = 5
    ShortPettiSkirt
    ExtraShortPettiSkirt
End Enum

Friend Enum eUSkirtLength
    UMicro
    UMini
    [UShort]
    UMidCalf
End Enum

''' <summary>
''' Front closures (udtStyle.UClosure) the hem drafts take apart: 12, the overlapped (surplice) closure whose
''' edge ends at the waist at the extension GetExtensions gives, and 3, the closure GetExtensions gives the
''' centre-back zipper's button extension. 0 is No Closure.
''' </summary>
Friend Enum eUClosure
    LapBack = 12
    CenterBackZipperWaistbandButton = 3
End Enum

Friend Enum EnumSheathLength
    Short_Blouse
End Enum

''' <summary>Front dart sizes (udtStyle.FDarts), in the order of the dart-size list.</summary>
Friend Enum eFDartSize
    eJewel
    eJewel1
    eJewel2
    eJewel4
    eJewel6
    eJewel8
    eJewel9
    eXLaypant4
    eFDartPant1
    eFDartsBreastIn
    eFDartsBreastOut
End Enum

''' <summary>
''' The seams, hem and sleeves LoadSleeveCuffsListBox reads, in the numbers its first-commit twin in 013 gives its Case
''' lists, member by member in the same order (the names are of no list of 007's): the Underarm Seam buttons Tapered 1,
''' Straight 2, Curved 3, Wrist Dart 4, Elbow Dart 5 and the Straight hem 1 (004's twin and 005's eSleeveSeam the same),
''' and the sleeves as 013 numbers them, whose Raglan 21, Dolman 22, Kimono 23, Peasant 24 007's own code sets too.
''' </summary>
Friend Enum enmNaturals
    Contour = 3
    Paneled = 2
    ShoulderSeam = 5
    Single_Needle_Set_In = 1
    ' "No Cuff": the number GetSleeveCuffTag gives it, which LoadSleeveCuffsListBox sets with the text when the cuffs are off
    SleeveCuff_No_Cuff = 0
    SleeveStyle_Covered_Placket = 14
    SleeveStyle_Covered_Placket_With_Vent = 15
    SleeveStyle_Cut_On_Sleeve = 35
    SleeveStyle_Dolman = 26
    SleeveStyle_Double_Wing = 46
    SleeveStyle_Front_Placket_With_Holes = 23
    SleeveStyle_Hidden_Placket = 18
    SleeveStyle_Hidden_Placket_With_Vent = 29
    SleeveStyle_Kimono = 20
    SleeveStyle_Kimono_Faced_Foldover = 24
    SleeveStyle_Princess = 8
    SleeveStyle_PrintCenter = 33
    SleeveStyle_Raglan = 47
    SleeveStyle_Raglan_Kimono = 6
    SleeveStyle_Rolled = 11
    SleeveStyle_Rolled_With_Openings = 17
    SleeveStyle_Self_Faced_Foldover = 9
    SleeveStyle_Single_Wing = 44
    SleeveStyle_Waterfall = 36
    SleeveStyle_WideBodyNarrowSleeve = 32
    SleeveStyle_Zip = 22
    StraightHem = 1
    Yoke = 4
End Enum
