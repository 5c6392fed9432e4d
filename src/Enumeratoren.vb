#Region "Imports"

Option Explicit On
Option Strict On


#End Region

''' <summary>
''' DE: Enumeratoren-Datei fuer das Modul ISHShared
''' OE: Enumerator file for the Module ISHShared
''' </summary>
Public Enum EnumUnterscheidungVirtuelle
	Kategorie = 1
	Elemente = 2
End Enum

''' <summary>
''' Unset variables hold 0, which matches no member here.
''' </summary>
Public Enum NeuBearbeiten
	Neu = 1
	Bearbeiten = 2
End Enum


''' <summary>
''' Counts from 0, so unset variables mean Add.
''' </summary>
Public Enum ModeEnum
	Add = 0
	Edit = 1
End Enum
