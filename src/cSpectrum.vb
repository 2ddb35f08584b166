Public Class cSpectrum

  Friend File As String              'file name, used for loading and saving
  Friend INIpath As String           'default ini file path

  Friend Note As String              'notes from INI file
  Friend Temp As Int16               'temperature from INI file
  Friend DateTime As Date            'date & time

  Friend LT As Int64 = 0, RT As Int64 = 0 'live time and real time
  Friend Count As Int64 = 0          'counts
  Friend cps As Single = 0           'counts per second

  Friend MaxBinIndex As Integer = MAX_BIN_INDEX   'Index of last possible BIN 
  Friend LastBinIndex As Integer = MAX_BIN_INDEX  'Index of last used BIN 
  Friend MaxBinValue As Single = 1   'to make the bar graph cache managemnet happy   17 July 2013

  Friend Spe(MAX_BIN_INDEX) As Single              'the Spectrum data
  Friend SpeCache(MAX_BIN_INDEX) As Single         'the Spectrum data cache for faster displauy
  Friend Points(MAX_BIN_INDEX) As Point            'the Spectrum points

  Friend BG As cSpectrum             'background spectrum
  Friend Show As Boolean
  Friend BGsub As Boolean            'BG Subtracted

  Friend CalibA As Int16             'three parameters energy calibration (kev)
  Friend CalibB As Int16
  Friend CalibC As Int16
  Friend GraphType As Integer = 0
  Friend GraphColor As Color = Color.Green
  Friend GraphWidth As Integer = 1

  Friend ROIs As ROI
  Friend IntegrationMode As Boolean    'different for each spectrum
  Friend IntegrationTime As Int32

  ''' <summary>
  ''' Arrays only ever grow here: a larger mbi reallocates them, while a smaller one keeps the
  ''' current size and only lowers LastBinIndex.
  ''' </summary>
  Friend Sub Init(ByVal mbi As Integer)
    If MaxBinIndex < mbi Then
      MaxBinIndex = mbi
      InitArrey(mbi)
    End If
    ' Keeps LastBinIndex within the array bound; it is only lowered here, never raised.
    If LastBinIndex > mbi Then
      LastBinIndex = mbi
    End If
  End Sub

  ''' <summary>
  ''' ReDim without Preserve discards old contents, so all bins start at zero; mbi is the upper
  ''' bound, giving mbi+1 elements.
  ''' </summary>
  Friend Sub InitArrey(ByVal mbi As Integer)
    ReDim Points(mbi)
    ReDim Spe(mbi)
    ReDim SpeCache(mbi)
  End Sub


  Friend Sub SaveLoad()
    IV("", Nothing, False)
  End Sub


End Class

Public Class ROI
  Friend E1, E2 As Single 'energy
  Friend B1, B2 As Integer 'bins
  Friend Gross As Double 'gross counts
  Friend Net As Double 'net counts
End Class

Public Class Detector
End Class
