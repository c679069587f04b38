''' <summary>
''' Each field must also be copied in storeDSPParametersXml and updateDSPParameters; otherwise it is
''' saved as its default and ignored when loading.
''' </summary>
Public Class DSPParametersXml
    Inherits SerializableData


    ''' <summary>
    ''' Settings are public Integer and Boolean fields with no validation here, so any range a value
    ''' must stay within is enforced by the code that fills or reads them.
    ''' </summary>
    Public CentreArea_indication As Integer
    Public Enable_dead_pixel_correction As Boolean
    Public Enable_range_optimisation As Boolean
    Public Gamma_filter_mode_setting As Integer
    ''' <summary>
    ''' Each filter's enable flag and mode setting are separate fields, so turning a filter off
    ''' leaves its stored mode unchanged.
    ''' </summary>
    Public GammaFilterEnabled As Boolean
    Public Mode0_adjust_high_gain As Integer
    Public Mode0_adjust_low_gain As Integer
    Public Mode0_offset_high_gain As Integer
    Public Mode0_offset_low_gain As Integer
    Public Mode0_return_threshold As Integer
    Public Mode0_upper_threshold As Integer
    Public Mode1_return_threshold As Integer
    Public Mode1_upper_threshold As Integer
    Public Mode2_return_threshold As Integer
    Public Mode2_upper_threshold As Integer
    Public Saturated_pixel_count_zone_0_spot As Integer
    Public Saturated_pixel_count_zone_1_all As Integer
    Public Spatial_filter_mode_setting As Integer
    Public SpatialFilterEnabled As Boolean
    Public SpotArea_indication As Integer
    Public Temporal_filter_mode_setting As Integer
    Public TemporalFilterEnabled As Boolean
    Public Use_correction_tables As Boolean


End Class
