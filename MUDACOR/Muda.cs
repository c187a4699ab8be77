/*
 * Adds an AutoCAD command, TROCA, that reads the editor's current interface colors from native
 * accore.dll, overwrites the model background and every crosshair color, and writes the whole set
 * back. Two extern declarations bind to decorated C++ entry points with the Cdecl convention, and
 * thin wrappers pass the settings struct through by reference. AcColorSettings mirrors the native
 * block field by field, so the read must run before the write for the colors left untouched to
 * survive the round trip.
 */
using System;
using System.Runtime.InteropServices;

using Microsoft.VisualBasic;
namespace MUDACOR
{
    /// <summary>
    /// Holds both native bindings, their wrappers and the command. Every member is static, so calls
    /// share nothing except the struct that is passed by reference.
    /// </summary>
    public class Mudacor
    {
        // declara a função dentro da classe 
        [DllImport("accore.dll", CallingConvention = CallingConvention.Cdecl, EntryPoint = "?acedGetCurrentColors@@YAHPEAUAcColorSettings@@@Z")]
        public static extern bool acedGetCurrentColors64(ref AcColorSettings colorSettings);

        // declara a função dentro da classe 
        [DllImport("accore.dll", CallingConvention = CallingConvention.Cdecl, EntryPoint = "?acedSetCurrentColors@@YAHPEAUAcColorSettings@@@Z")]
        public static extern bool acedSetCurrentColors64(ref AcColorSettings colorSettings);
         

        // cria uma nova função em estilo C#, em que chama a função recem importada 
       public static bool acedGetCurrentColors(ref AcColorSettings colorSettings)
        {
            //chama a função recem importada e retorna seu retorno

            return acedGetCurrentColors64(ref colorSettings);
        }
         

        /// <summary>
        /// Works the same way as the getter: the struct goes out by reference and the native call's
        /// result comes back unchanged.
        /// </summary>
        public static bool acedSetCurrentColors(ref AcColorSettings colorSettings)
        {
            return acedSetCurrentColors64(ref colorSettings);
        }
        /// <summary>
        /// The attribute registers troca under the name TROCA, so AutoCAD calls this method when a
        /// user types that command. The method takes no input.
        /// </summary>
        [Autodesk.AutoCAD.Runtime.CommandMethod("TROCA")]
        public static void troca()
        {
            // The message box is modal, so the colors change only after the user closes it.
            Interaction.MsgBox("ab");
            AcColorSettings cores = default;
            // The read fills every field first, so the later write-back keeps all colours not set
            // below; the returned flag is not checked, and if the read leaves the
            // struct untouched, the write sends zeros for every other colour.
            acedGetCurrentColors(ref cores);
            // The raw value is stored as it is. No conversion from any other color form happens
            // here.
            cores.dwGfxModelBkColor = 0x0005;
            cores.dwModelCrossHairColor = 0xFF;
            cores.dwLayoutCrossHairColor = 0xFF;

            // The same 0xFF goes to all five crosshair fields: the model and layout fields above,
            // and the three set here.
            cores.dwParallelCrossHairColor = 0xFF;
            cores.dwPerspectiveCrossHairColor = 0xFF;
            cores.dwBEditCrossHairColor = 0xFF;
            // The whole struct is sent back, so each field not set above goes out with the value
            // the read returned.
            acedSetCurrentColors(ref cores);
           
        }
         
    }
    /// <summary>
    /// Field order, count and types must match the native layout exactly, because the struct is
    /// passed as one block with no marshalling attributes. Inserting, removing or reordering a
    /// field shifts every later offset, and both calls would then read and write the wrong colors.
    /// </summary>
    public struct AcColorSettings
    {
        /// <summary>
        /// Each uint field holds one color value as the native code reports it. The code here never
        /// interprets the bits.
        /// </summary>
        public uint dwGfxModelBkColor;
        public uint dwGfxLayoutBkColor;
        public uint dwParallelBkColor;
        public uint dwBEditBkColor;
        public uint dwCmdLineBkColor;
        public uint dwPlotPrevBkColor;
        public uint dwSkyGradientZenithColor;
        public uint dwSkyGradientHorizonColor;
        public uint dwGroundGradientOriginColor;
        public uint dwGroundGradientHorizonColor;
        public uint dwEarthGradientAzimuthColor;
        public uint dwEarthGradientHorizonColor;
        public uint dwModelCrossHairColor;
        public uint dwLayoutCrossHairColor;
        public uint dwParallelCrossHairColor;
        public uint dwPerspectiveCrossHairColor;
        public uint dwBEditCrossHairColor;
        public uint dwParallelGridMajorLines;
        public uint dwPerspectiveGridMajorLines;
        public uint dwParallelGridMinorLines;
        public uint dwPerspectiveGridMinorLines;
        public uint dwParallelGridAxisLines;
        public uint dwPerspectiveGridAxisLines;
        public uint dwTextForeColor;
        public uint dwTextBkColor;
        public uint dwCmdLineForeColor;
        public uint dwAutoTrackingVecColor;
        public uint dwLayoutATrackVecColor;
        public uint dwParallelATrackVecColor;
        public uint dwPerspectiveATrackVecColor;
        public uint dwBEditATrackVecColor;
        public uint dwModelASnapMarkerColor;
        public uint dwLayoutASnapMarkerColor;
        public uint dwParallelASnapMarkerColor;
        public uint dwPerspectiveASnapMarkerColor;
        public uint dwBEditASnapMarkerColor;
        public uint dwModelDftingTooltipColor;
        public uint dwLayoutDftingTooltipColor;
        public uint dwParallelDftingTooltipColor;
        public uint dwPerspectiveDftingTooltipColor;
        public uint dwBEditDftingTooltipColor;
        public uint dwModelDftingTooltipBkColor;
        public uint dwLayoutDftingTooltipBkColor;
        public uint dwParallelDftingTooltipBkColor;
        public uint dwPerspectiveDftingTooltipBkColor;
        public uint dwBEditDftingTooltipBkColor;
        public uint dwModelLightGlyphs;
        public uint dwLayoutLightGlyphs;
        public uint dwParallelLightGlyphs;
        public uint dwPerspectiveLightGlyphs;
        public uint dwBEditLightGlyphs;
        public uint dwModelLightHotspot;
        public uint dwLayoutLightHotspot;
        public uint dwParallelLightHotspot;
        public uint dwPerspectiveLightHotspot;
        public uint dwBEditLightHotspot;
        public uint dwModelLightFalloff;
        public uint dwLayoutLightFalloff;
        public uint dwParallelLightFalloff;
        public uint dwPerspectiveLightFalloff;
        public uint dwBEditLightFalloff;
        public uint dwModelLightStartLimit;
        public uint dwLayoutLightStartLimit;
        public uint dwParallelLightStartLimit;
        public uint dwPerspectiveLightStartLimit;
        public uint dwBEditLightStartLimit;
        public uint dwModelLightEndLimit;
        public uint dwLayoutLightEndLimit;
        public uint dwParallelLightEndLimit;
        public uint dwPerspectiveLightEndLimit;
        public uint dwBEditLightEndLimit;
        public uint dwModelCameraGlyphs;
        public uint dwLayoutCameraGlyphs;
        public uint dwParallelCameraGlyphs;
        public uint dwPerspectiveCameraGlyphs;
        public uint dwModelCameraFrustrum;
        public uint dwLayoutCameraFrustrum;
        public uint dwParallelCameraFrustrum;
        public uint dwPerspectiveCameraFrustrum;
        public uint dwModelCameraClipping;
        public uint dwLayoutCameraClipping;
        public uint dwParallelCameraClipping;
        public uint dwPerspectiveCameraClipping;
        /// <summary>
        /// From here on the fields are signed int rather than uint. Both types are 4 bytes, so the
        /// offsets keep advancing evenly through the whole struct.
        /// </summary>
        public int nModelCrosshairUseTintXYZ;
        public int nLayoutCrosshairUseTintXYZ;
        public int nParallelCrosshairUseTintXYZ;
        public int nPerspectiveCrosshairUseTintXYZ;
        public int nBEditCrossHairUseTintXYZ;
        public int nModelATrackVecUseTintXYZ;
        public int nLayoutATrackVecUseTintXYZ;
        public int nParallelATrackVecUseTintXYZ;
        public int nPerspectiveATrackVecUseTintXYZ;
        public int nBEditATrackVecUseTintXYZ;
        public int nModelDftingTooltipBkUseTintXYZ;
        public int nLayoutDftingTooltipBkUseTintXYZ;
        public int nParallelDftingTooltipBkUseTintXYZ;
        public int nPerspectiveDftingTooltipBkUseTintXYZ;
        public int nBEditDftingTooltipBkUseTintXYZ;
        public int nParallelGridMajorLineTintXYZ;
        public int nPerspectiveGridMajorLineTintXYZ;
        public int nParallelGridMinorLineTintXYZ;
        public int nPerspectiveGridMinorLineTintXYZ;
        public int nParallelGridAxisLineTintXYZ;
        /// <summary>
        /// This is the last field. The struct's size is the total of all these 4-byte fields, and
        /// the native functions read and write exactly that many bytes. New fields can't be added
        /// here unless the native block has them.
        /// </summary>
        public int nPerspectiveGridAxisLineTintXYZ;
    }
}
