''' <summary>
''' Holds the marker strings for the generated page's testimonial, feature and bonus entries.
''' </summary>
Module basMain
    'Const for the generated Page
    Public Const VB_TESTIMONIAL_TAG = "THE-TESTOMIONAL#"
    Public Const VB_TESTIMONIAL_NAME_TAG = "TESTOMIONAL#NAME"
    Public Const VB_TESTIMONIAL_URL = "TESTOMIONAL#URL"
    Public Const VB_FEATURE_TAG = "Feature#"
    Public Const VB_FEATURE_DESC_TAG = "FeatureDescription#"
    ''' <summary>
    ''' This value is a prefix of VB_BONUS_DESC_TAG below.
    ''' </summary>
    Public Const VB_BONUS_TAG = "Bouns-#"
    Public Const VB_BONUS_VALUE_TAG = "BounsValue#"
    Public Const VB_BONUS_DESC_TAG = "Bouns-#-Description"
End Module
