' The bra's own settings where no design defaults of the chart give them: 004's bodywear defaults start
' from them (LoadBodywearDefaultsRecord, before the chart's row) and 006's Bra sloper, whose screen has
' no bra settings, drafts from them (linked by 006).
Partial Module modBraStyles

    ''' <summary>
    ''' The bra's factory settings (inches): upper cup height 3, centre back height 2, centre piece
    ''' height 1 and width 0.75, underarm height 0.5 and lower band 0.75, each within the lists
    ''' frmFoundation's Settings offer (LoadFoundationComboBoxes: upper cup 1 to 6, centre back 1 to
    ''' the bust radius less 0.5, centre piece 0.5 to 2, underarm 0 to 2, band 0.5 to 2). With these
    ''' at 0 the bra drafts no pieces: open bands, a cup without its top edge.
    ''' </summary>
    Friend Sub GetBraFactorySettings(ByRef dBraHeight As Double, ByRef dCbHeight As Double, ByRef dCfHeight As Double,
                                     ByRef dCfWidth As Double, ByRef dUnderarmHeight As Double, ByRef dBand As Double)
        dBraHeight = 3
        dCbHeight = 2
        dCfHeight = 1
        dCfWidth = 0.75
        dUnderarmHeight = 0.5
        dBand = 0.75
    End Sub
End Module
