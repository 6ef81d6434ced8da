Imports Microsoft.Win32
Imports RenleTro.CabineTRACK
Imports RenleTro.CabineTRACK.CabineTRACKDB
Imports RenleTro.CabineTRACK.General
Imports System.Threading
Imports RenleTro.CabineTRACK.Settings
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.RFID.EPCglobal.SGTIN_64
Imports Shift = RenleTro.CabineTRACK.CabineSHIFTClasses.Shift
Imports ShiftCollection = RenleTro.CabineTRACK.CabineSHIFTClasses.ShiftCollection
Imports Changeover = RenleTro.CabineTRACK.CabineSHIFTClasses.Changeover

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take implicit values Idle = 0, TagInitialization = 1, ReadTags = 2, so an unassigned
    ''' RunModes field reads as Idle; reordering members changes these numbers wherever they are
    ''' cast or stored.
    ''' </summary>
    Protected Enum RunModes 'Process Modes/Run Modes
        Idle
        TagInitialization
        ReadTags
    End Enum


End Class
