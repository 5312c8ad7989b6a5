Namespace FS10PCInterface
Module MyRoutines

   ' THIS READS EPROM VALUES into each channel variable.
   ' All functions use these variables when possible
   '   to prevent FS10 communication
   Public Sub GetCalFileParameters()
      '
      '   CHANNEL 1 has AI and/or FT.  If FT, there is also AI
      '   CHANNEL 2 has AI and/or FT.  If FT only, there is no AI
      '
      With MyInfo.CalFileChar1

         ' The actual embodiment comes from the stored field, while the configured one comes from
         ' NameFT, so the two can differ.
         MyInfo.Channel1ActualEmbodiment = .Field.Get(76, 10 * 8, 24) 'type of embodiment in NVRAM
         MyInfo.Channel1ConfiguredEmbodiment = .NameFT

         MyInfo.CalFileChar1.HardwareRevision = .Field.GetFF100TypeCode("801")
                                                                    ' Byte value in EEPROM for this channel is any string such as: "V2.26R5"

         ' AI bank subgroups - only for AI - i.e. Channel 1
         ' assume that both channels are the same

         'channel 1 FT  ----------------------------------------

         MyInfo.Channel1FT.Model.AFlowchartIndex = .Field.GetByte(12 * 8)

         ' Offsets are written as a byte number times 8. The FT fields take consecutive bytes 12
         ' to 20, and the channel 2 block reads the same bytes, so a layout change must be made in
         ' both.
         MyInfo.Channel1FT.Model.ImperialMetricIndex = .Field.GetByte(13 * 8)

         MyInfo.Channel1FT.Model.ProductFamilyIndex = .Field.GetByte(14 * 8)        '=Temp Meas Method for U/V and BB/BT models

         MyInfo.Channel1FT.Model.FlowSensorTypeIndex = .Field.GetByte(15 * 8)       '=Temp Meas Method for DV  models

         MyInfo.Channel1FT.Model.ConstructionIndex = .Field.GetByte(16 * 8)

         MyInfo.Channel1FT.Model.MeterSizeIndex = .Field.GetByte(17 * 8)

         MyInfo.Channel1FT.Model.OutputFlowUnitsIndex = .Field.GetByte(18 * 8)

         MyInfo.Channel1FT.Model.PipeSizeIndex = .Field.GetByte(19 * 8)

         MyInfo.Channel1FT.Model.FlowMaterialIndex = .Field.GetByte(20 * 8)

         'channel 1 AI  ----------------------------------------

         MyInfo.Channel1AI.Model.AFlowchartIndex = .Field.GetByte(128 * 8)
         MyInfo.Channel1AI.Model.ImperialMetricIndex = .Field.GetByte(129 * 8)

         ' input meas type options: Fixed Resistance (RtD), Internal RtD, RTD Polynomial
         MyInfo.Channel1AI.Model.InputMeasTypeIndex = .Field.GetByte(130 * 8)
         ' The AI fields take consecutive bytes 128 to 142. Channel 2 reads no AI bank.
         MyInfo.Channel1AI.Model.TempMeasTypeIndex = .Field.GetByte(131 * 8)

         MyInfo.Channel1AI.Model.FlowSensorTypeIndex = .Field.GetByte(132 * 8)
         MyInfo.Channel1AI.Model.RTDTypeIndex = .Field.GetByte(133 * 8)
         MyInfo.Channel1AI.Model.ConstructionIndex = .Field.GetByte(134 * 8)
         MyInfo.Channel1AI.Model.TagWirelessIndex = .Field.GetByte(135 * 8)
         MyInfo.Channel1AI.Model.TESEIndex = .Field.GetByte(136 * 8)
         MyInfo.Channel1AI.Model.RemoteCommInterfaceIndex = .Field.GetByte(137 * 8)
         MyInfo.Channel1AI.Model.LCDIndex = .Field.GetByte(138 * 8)
         MyInfo.Channel1AI.Model.ConduitElectrIndex = .Field.GetByte(139 * 8)
         MyInfo.Channel1AI.Model.CertificateIndex = .Field.GetByte(140 * 8)
         MyInfo.Channel1AI.Model.NamurNEIndex = .Field.GetByte(141 * 8)
         MyInfo.Channel1AI.Model.CallibrationIndex = .Field.GetByte(142 * 8)

         ' This and the channel 2 embodiment below are read from channel 1's field, and both are
         ' set even when channel 2 is absent.
         MyInfo.CalFileChar2.HardwareRevision = .Field.GetFF100TypeCode("901")

         MyInfo.Channel2ActualEmbodiment = .Field.Get(286, 10 * 8, 24)

      End With

      'channel 2 has FT only, so check for CHAR2 channel present
      If MyInfo.IsChannel2 Then

         ' When channel 2 is absent this block is skipped, so Channel2FT and
         ' Channel2ConfiguredEmbodiment keep whatever values they already held.
         With MyInfo.CalFileChar2
            MyInfo.Channel2ConfiguredEmbodiment = .NameFT

            'channel 2 FT addition ----------------------------------------

            MyInfo.Channel2FT.Model.AFlowchartIndex = .Field.GetByte(12 * 8)

            MyInfo.Channel2FT.Model.ImperialMetricIndex = .Field.GetByte(13 * 8)

            MyInfo.Channel2FT.Model.ProductFamilyIndex = .Field.GetByte(14 * 8)        '=Temp Meas Method for U/V and BB/BT models

            MyInfo.Channel2FT.Model.FlowSensorTypeIndex = .Field.GetByte(15 * 8)       '=Temp Meas Method for DV  models

            MyInfo.Channel2FT.Model.ConstructionIndex = .Field.GetByte(16 * 8)

            MyInfo.Channel2FT.Model.MeterSizeIndex = .Field.GetByte(17 * 8)

            MyInfo.Channel2FT.Model.OutputFlowUnitsIndex = .Field.GetByte(18 * 8)

            MyInfo.Channel2FT.Model.PipeSizeIndex = .Field.GetByte(19 * 8)

            MyInfo.Channel2FT.Model.FlowMaterialIndex = .Field.GetByte(20 * 8)

         End With
      End If

   End Sub
End Module
End Namespace
