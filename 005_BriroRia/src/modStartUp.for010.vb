' modStartUp routines of modStartUp.vb that 010 also compile (linked).
Option Explicit On
Imports System.ComponentModel
Imports DevExpress.XtraBars

Partial Module modStartUp

  ''' <summary>
  ''' This procedure will kill the temporary files located in the Contents directory
  ''' <para>
  '''    Modified        :   20/01/10
  '''
  ''' </para>
  ''' </summary>
  ''' <remarks>
  ''' This will delete the following files
  ''' <para>
  ''' <list type="bullets">
  '''  <item>system path + '\Contents\torso.pat'</item>
  '''  <item>system path + '\Contents\collar.pat'</item>
  '''  <item>system path + '\Contents\sleeve.pat'</item>
  '''  <item>system path + '\Contents\lower.pat'</item>
  '''  <item>system path + '\Contents\pocket.pat'</item>
  '''  <item>system path + '\Contents\facing.pat'</item>
  '''  <item>system path + '\Contents\patterns.pat'</item>
  '''  <item>system path + '\Contents\temp.pat'</item>
  '''  <item>system path + '\Contents\Images\Temp_Front.png'</item>
  '''  <item>system path + '\Contents\Images\Temp_Back.png'</item>
  '''  <item>system path + '\Contents\HTML\Summary.htm'</item>
  '''  <item>system path + '\Contents\HTML\GuideSheet.htm'</item>
  '''  <item>system path + '\Contents\HTML\Glossary.htm'</item>
  '''  </list>
  ''' </para>
  ''' </remarks>
  Friend Sub KillTempFiles()
    Dim sFileName As String
    Dim sPath As String


    Try
      'Kill the following files
      sPath = gsSystemPath & "\Contents\"

      ' gsSystemPath is expected without a trailing backslash, e.g. gsSystemPath & "\Contents\" &
      ' "torso.pat". Each file is deleted only if it exists and is not in use. A file in use is
      ' skipped silently and left in place.
      sFileName = sPath & "torso.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "collar.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "sleeve.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "lower.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "pocket.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "facing.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "patterns.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "temp.pat"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "HTML\Summary.htm"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "HTML\GuideSheet.htm"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      sFileName = sPath & "HTML\Glossary.htm"
      If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
        Kill(sFileName)
      End If
      ' The preview images are kept while the print or guide sheet screen is current. Any other
      ' flag deletes them.
      If gsFormFlag <> "frmPrint" And gsFormFlag <> "frmGuideSheet" Then
        sFileName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
          Kill(sFileName)
        End If
        sFileName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
          Kill(sFileName)
        End If
      End If

      ' Undo files are removed only in release mode. The loop covers 26 slots, TempUndo0.pat to
      ' TempUndo25.pat under Contents\Undo. A higher-numbered file is never touched.
      If gbReleaseMode Then
        'Kill the undo files now.
        For iCounter = 0 To 25
          sFileName = sPath & "Undo\TempUndo" & iCounter & ".pat"
          If System.IO.File.Exists(sFileName) And Not FileInUse(sFileName) Then
            Kill(sFileName)
          End If
        Next
      End If
    Catch ex As Exception
      ' A failed delete jumps here, so files later in the list are left in place.
      Const ThisRoutine As String = NameOf(KillTempFiles)
      GeneralError(ThisRoutine, ex)
    End Try
  End Sub

End Module
