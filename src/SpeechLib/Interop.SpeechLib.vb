' Declares a dual COM interface for a speech voice, with rate, volume and a Speak call, plus the
' bit flags Speak accepts. The interface is imported by its GUID rather than implemented here.
Option Strict Off
Option Explicit On

Imports prjBrilanor
Imports System.Runtime.InteropServices

Namespace Global.SpeechLib
<System.Runtime.InteropServices.ComImportAttribute(),  _
 System.Runtime.InteropServices.GuidAttribute("269316D8-57BD-11D2-9EEE-00C04F797396"),  _
 System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)>  _
Public Interface ISpeechVoice
    
    ''' <summary>
    ''' Each DispId ties the member to a dispatch number on the COM object, so changing 5, 6 or 12
    ''' binds the call to a different member.
    ''' </summary>
    <System.Runtime.InteropServices.DispIdAttribute(5)>  _
    Property Rate() As Integer
    
    <System.Runtime.InteropServices.DispIdAttribute(6)>  _
    Property Volume() As Integer
    
    <System.Runtime.InteropServices.DispIdAttribute(12)>  _
    Function Speak(<System.Runtime.InteropServices.InAttribute(),  _
     System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal Text As String, <System.Runtime.InteropServices.InAttribute()> Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
    
End Interface

''' <summary>
''' Flags of ISpeechVoice.Speak, in SAPI's numbering.
''' </summary>
<System.Flags()>  _
Public Enum SpeechVoiceSpeakFlags
    SVSFDefault = 0
    ''' <summary>
    ''' Flags combine with Or: SVSFlagsAsync Or SVSFPurgeBeforeSpeak gives 3, which returns before
    ''' speaking and drops queued speech.
    ''' </summary>
    SVSFlagsAsync = 1
    SVSFPurgeBeforeSpeak = 2
End Enum
End Namespace
