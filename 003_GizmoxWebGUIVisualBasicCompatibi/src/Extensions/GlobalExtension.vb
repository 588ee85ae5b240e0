Imports System.Runtime.CompilerServices
Imports System.Drawing.Printing

Namespace Extensions
''' <summary>
''' Module fields are shared by every caller in the process, so the printer cache below is common to
''' all sessions.
''' </summary>
Public Module GlobalExtension

  ''' <summary>
  ''' Loads a Form or control into memory.
  ''' </summary>
  ''' <param name="objForm">Form or control to be loaded</param>
  ''' <remarks>
  ''' Because forms and controls in a Visual Basic 6 program are objects, they are loaded automatically when
  ''' an instruction references a property or method on them. However, you can use the Load to load a Form or
  ''' control explicitly if you want the application to have more control over when a Form or control is loaded.
  ''' For example, you might want to load all of an application's Forms as it starts rather than let them be loaded
  ''' as needed by instructions in the Form_Load events.
  ''' </remarks>
  Public Sub Load(ByVal objForm As Object)

  End Sub
  ''' <summary>
  ''' Unloads a Form from memory. 
  ''' </summary>
  ''' <param name="objForm">Name of the Form to be unloaded</param>
  ''' <remarks>
  ''' When the QueryUnload event is raised, a variable is set to inform the Form that it is being unloaded.
  ''' Using Unload creates the same condition because the form variable is set to ALL on all forms. While leaving a Form or exiting a
  ''' program, Unload instructions are raised, so the QueryUnload event also occurs then. If a Form is unloaded on this step, QueryUnload events
  ''' remaining in the queue will have the UnloadMode property set to End.
  ''' Unload can also be used to programmatically close forms and applications.
  ''' </remarks>
  Public Sub Unload(ByVal objForm As Object)

  End Sub
  ''' <summary>
  ''' Creates a picture from an icon or bitmap that is contained in a resource file.
  ''' </summary>
  ''' <param name="intIndex">The index of the resource</param>
  ''' <param name="format">The format of the resource.</param>
  ''' <returns>Image</returns>
  ''' <remarks>Used for creating a picture from a bitmap, icon, or cursor contained in a resource (.RES) file.</remarks>
  Public Function LoadResPicture(ByVal intIndex As Integer, _
                                  ByVal format As Integer) As System.Drawing.Image
    ' Always returns Nothing, so callers must handle a missing image.
    Return Nothing
  End Function
  ''' <summary>
  ''' The installed printers by name.
  ''' </summary>
  Public ReadOnly Property Printers() As Dictionary(Of String, PrinterHelper)

    Get
      ' The dictionary is created once and refreshed on each read. Newly installed printers are
      ' added, but entries for printers that were removed stay.
      SyncLock mobjPrintersLock
        If mobjPrinters Is Nothing Then
          mobjPrinters = New Dictionary(Of String, PrinterHelper)
        End If
        For Each strPrinterName As String In Drawing.Printing.PrinterSettings.InstalledPrinters
          If Not mobjPrinters.ContainsKey(strPrinterName) Then
            ' Each name gets one helper, so later reads return the same instance.
            mobjPrinters.Add(strPrinterName, New PrinterHelper(strPrinterName))
          End If
        Next
        Return mobjPrinters
      End SyncLock
    End Get
  End Property
  Private mobjPrinters As Dictionary(Of String, PrinterHelper)
  Private ReadOnly mobjPrintersLock As New Object
  ''' <summary>
  ''' The default printer.
  ''' </summary>
  Public ReadOnly Property Printer() As PrinterHelper
    Get
      ' Cached on first read, so a later change of the default printer is not picked up.
      If mobjPrinter Is Nothing Then
        Dim objSettings As New PrinterSettings
        ' A PrinterSettings with no name resolves to the default printer, so the name read back on
        ' the next line is the default printer's.
        objSettings.PrinterName = Nothing
        mobjPrinter = New PrinterHelper(objSettings.PrinterName)
      End If
      Return mobjPrinter
    End Get
  End Property
  Private mobjPrinter As PrinterHelper
End Module
End Namespace
