Imports System.IO

''' <summary>
''' Holds the entry point and the INI read and write helpers used for settings.
''' </summary>
Module Module1

    Public appo As String
    Public appo2 As Boolean
    Public appo3 As Boolean
    Public appo4 As Boolean

    Sub Main()
        Dim mainForm As New Form1
        mainForm.Show()
        mainForm.Activate()
        Application.Run(mainForm)
    End Sub

    'DESCRIZIONE:               Legge il valore di una chiave da un file INI se esiste,
    '                           altrimenti torna il valore di Default
    'VALORE DI RITORNO:         Torna il valore del Chiave se esiste il file e la chiave,
    '                           Cadaltra parte torna il valore di Default
    'PARAMETRI:                 <filename> Nom del File INI Completo
    '                           <Section>  Nome della seziona tra parentesi quadre
    '                                      del file INI
    '                           <Key>      Nome della chiave da leggere nella sezione
    '                                      del File INI
    '                           <Default>  (Optional) Valore da usare se non esiste
    '                                      la relative chiave
    '                           <RaiseError> (Optional) Se Vero torna un'eccezzione
    '                                      in caso di problemi
    '                                      come accessi file.
    '                                      Valore di default = Falso
    'NOTE:                      IniRead = Ini Read
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String,
                                  ByVal lpKeyName As String,
                                  ByVal lpDefault As String,
                                  ByVal lpReturnedString As String,
                                  ByVal nSize As Integer,
                                  ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The read buffer holds 255 characters, so at most 254 come back and longer values are cut.
    ''' For a value "ABC" the API returns 3, and Substring(0, 3) drops the trailing padding spaces.
    ''' </summary>
    Friend Function IniRead(ByVal Filename As String, ByVal Section As String,
             ByVal Key As String, Optional ByVal lpDefault As String = "",
             Optional ByVal bRaiseError As Boolean = False) As String
        Dim lSize As Integer
        '------------------------------------------------------------------
        'Inizializza il buffer di lettura per 255 caratteri
        '------------------------------------------------------------------
        Dim lpReturnedString As String = New String(" "c, 255)
        '------------------------------------------------------------------
        'Esegue il comando API Windows GetPrivateProfileString
        'che torna la lunghezza della stinga letta
        '------------------------------------------------------------------
        lSize = GetPrivateProfileString(Section, Key, lpDefault,
                                        lpReturnedString, lpReturnedString.Length,
                                        Filename)
        '------------------------------------------------------------------
        'Se c'e una lettura errata o documento non trovato, 
        'Analizza la causa
        '------------------------------------------------------------------
        If lSize = 0 Then
            ' An error is raised only when nothing came back. For a missing key, a non-empty
            ' lpDefault is copied into the buffer, so lSize is its length and no error is raised.
            ' An existing key with an empty value does raise one. Without bRaiseError an empty
            ' string is returned.
            If bRaiseError Then
                Dim message As String

                ' File.Exists also returns False when the path cannot be checked, for instance for
                ' lack of permission, so that case gets the "cannot open" message.
                If IO.File.Exists(Filename) Then
                    message = "La sezione o la chiave sono errate oppure l'accesso al file non è consentito"
                Else
                    message = "Impossibile aprire il file INI" & Filename
                End If
                Throw New Exception(message)
            End If
        End If
        '------------------------------------------------------------------
        'Torna la sttinga tagliata nella giusta dimensione
        '------------------------------------------------------------------
        Return lpReturnedString.Substring(0, lSize)
    End Function

    'DESCRIZIONE:               Scrive un valore di una chiave su un file INI.
    '                           Se il file INI non esiste, lo crea.
    '                           Se la Sezione o la Chiave non esitono, le crea.
    'VALORE DI RITORNO:         Torna Vero se tutto e andato bene.
    'PARAMETRI:                 <filename> Nom del File INI Completo
    '                           <Section>  Nome della seziona tra parentesi quadre
    '                                      del file INI
    '                           <Key>      Nome della chiave da leggere nella sezione
    '                                      del File INI
    '                           <Value>    Contiene il valore da scrivere nella chiave
    '                           <RaiseError> (Optional) Se Vero torna un'eccezzione
    '                                      in caso di problemi
    '                                      come accessi file.
    '                                      Valore di default = Falso
    'NOTE:                      IniWrite = Ini Write
    Private Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String,
                               ByVal lpKeyName As String,
                               ByVal lpString As String,
                               ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Returns True when the API reports a nonzero result. Passing Nothing as Value removes the
    ''' key, and Nothing as Key removes the whole section.
    ''' </summary>
    Friend Function IniWrite(ByVal Filename As String, ByVal Section As String,
              ByVal Key As String, ByVal Value As String,
              Optional ByVal bRaiseError As Boolean = False) As Boolean
        Dim lRet As Integer
        '------------------------------------------------------------------
        'Esegue il comando API scritta per windows WritePrivateProfileString()
        '------------------------------------------------------------------
        lRet = WritePrivateProfileString(Section, Key, Value, Filename)
        '------------------------------------------------------------------
        'Se tutto e' ok torna Vero, altrimenti Falso
        'se la scrittura e fallita.
        '------------------------------------------------------------------
        If (lRet = 0 And bRaiseError) Then
            Dim message As String

            If IO.File.Exists(Filename) Then
                message = "Accesso al file non consentito"
            Else
                message = "Impossibile aprire il file INI" & Filename
            End If
            Throw New Exception(message)
        End If
        Return lRet <> 0
    End Function
End Module
