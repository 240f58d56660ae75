''' <summary>
''' Maps a startup entry or scheduled-task identifier to a fixed, human-readable description through
''' one lookup method. The caller passes either a full task file path or a short entry name. A
''' single Select Case returns the advice text for that key, or a generic unknown-item message when
''' nothing matches. No state is kept between calls, so the method can be called in any order and
''' any number of times.
''' </summary>
Public Class Data

    ''' <summary>
    ''' Returns the description for request by exact string match against the literal cases below.
    ''' The result is never Nothing, because every branch, Case Else included, returns a string
    ''' literal. For example, GetDetails("SUPERAntiSpyware") returns the text written under that
    ''' case, while "SUPERAntiSpyware.exe" reaches Case Else and returns "Unknown Item.".
    ''' </summary>
    Function GetDetails(ByVal request As String) As String
        ' Cases are tried from top to bottom and the first equal one wins. String equality follows
        ' the project's Option Compare setting, so under the default binary comparison "aim" would
        ' not match "Aim". A request of Nothing compares unequal to every literal below and lands
        ' in Case Else.
        Select Case request
            ' Task keys under System32\Tasks are complete paths with the drive letter and Windows
            ' folder written in. A caller must pass the full path exactly as spelled here. A task
            ' on a system installed anywhere other than C:\Windows falls through to Case Else.
            Case "C:\Windows\System32\Tasks\Clean System Memory"
                Return "Allows CleanMem to peridically free memory. Essential for CleanMem to function."
            Case "C:\Windows\System32\Tasks\Scheduled Update for Ask Toolbar"
                Return "Allows the Ask toolbar to automatically update itself. Removal of toolbar is recommended."
            Case "C:\Windows\System32\Tasks\RMSmartUpdate"
                Return "Automatically checks for updates for Registry Mechanic."
            Case "C:\Windows\System32\Tasks\Microsoft_Hardware_Launch_IPoint_exe"
                Return "Handles auto launching for software associated with Microsoft Mouse/Keyboard hardware."
            Case "C:\Windows\System32\Tasks\Microsoft_Hardware_Launch_IPoint_exe"
                Return "Handles auto launching for software associated with Microsoft Mouse/Keyboard hardware."
            ' From here the keys end in .job and sit under C:\Windows\Tasks rather than
            ' System32\Tasks, and these too match only by full path. at1.job and at2.job each need
            ' their own Case even though they share one message, so a further numbered job would
            ' need another Case line.
            Case "C:\Windows\Tasks\at1.job"
                Return "This file is often associated with a trojan and should be removed"
            Case "C:\Windows\Tasks\GlaryInitialize.job"
                Return "Used to automatically load Glary Utilities software. Removal recommended."
            Case "C:\Windows\Tasks\AppleSoftwareUpdate.job"
                Return "Used to automatically update Apple software. Can be safely removed."
            Case "C:\Windows\Tasks\at2.job"
                Return "This file is often associated with a trojan and should be removed"
            ' Each volume's task file is a separate Case with the same text, because matching is
            ' on the exact path. A volume letter not listed here returns "Unknown Item.".
            Case "C:\Windows\Tasks\Defraggler Volume C Task.job"
                Return "Sets Defraggler to defragment your hard drive on a schedule"
            Case "C:\Windows\Tasks\Defraggler Volume E Task.job"
                Return "Sets Defraggler to defragment your hard drive on a schedule"
            Case "C:\Windows\Tasks\Defraggler Volume F Task.job"
                Return "Sets Defraggler to defragment your hard drive on a schedule"
            Case "C:\Windows\Tasks\Defraggler Volume G Task.job"
                Return "Sets Defraggler to defragment your hard drive on a schedule"
            Case "C:\Windows\Tasks\Google Software Updater.job"
                Return "A component of the Google updater, Safely removable"
            Case "C:\Windows\Tasks\GoogleUpdateTaskMachineUA.job"
                Return "A component of the Google updater, Safely removable"
            Case "C:\Windows\Tasks\GoogleUpdateTaskMachineCore.job"
                Return "A component of the Google updater, Safely removable"
            Case "C:\Windows\Tasks\Google Software Updater.job"
                Return "A component of the Google updater, Safely removable"
            ' From here the keys follow no folder or extension pattern. Some are display names
            ' containing spaces, and others are file names such as "iexpl0re.exe" and
            ' "Services.dll". The caller must therefore pass the name in the same form, including
            ' any extension and the same spacing.
            Case "Trend Micro Client Framework"
                Return "Used by Trend Micro Titanium Security 2010 and other Trend Micro anti-virus and firewall products at system start. Do not remove."
            Case "Trend Micro Titanium"
                Return "Used by Trend Micro Titanium Security 2010 and other Trend Micro anti-virus and firewall products at system start. Do not remove."
            Case "Google Quick Search Box"
                Return "Adds a Google Search ""widget"" to the Windows task bar. Can be safely removed."
            Case "uTorrent"
                Return "Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage."
            Case "QuickTime Task"
                Return "Launches Apple Quicktime on startup to check for updates and allow quick loading. Removal recommended."
            Case "SUPERAntiSpyware"
                Return "Runs SuperAntiSpyware on startup. This key is optional and can be safely deleted."
            Case "BitTorrent"
                Return "Popular Bittorrent Client, can be safely deleted to increase performance and reduce internet usage."
            Case "iexpl0re.exe"
                Return "Associated with the RBOT-SD worm - Should be removed, computer should be scanned for viruses."
            Case "Services.dll"
                Return "Possibly added by computer worm. Recommended you remove it - scan system."
            Case "ADGJdet"
                Return "Auto-detection for headphones. Safe to remove."
            Case "Adobe Gamma Loader"
                Return "Used by designers to calibrate monitor colors across all software. Not required for average user."
            Case "Adobe Reader Speed Launch"
                Return "Allows faster launch of Adobe Reader. Not required and can be removed to increase system startup speed."
            Case "Activation"
                Return "Part of Microsoft Money. Not necessary to run Micrsoft Money correctly."
            Case "Aim"
                Return "Automatically runs AIM messenger on startup. Not required."
            ' Names that share one message, such as "atiptaxx" and "Cmaudio", are listed as
            ' separate cases. A comma-separated Case list would return the same text for both.
            Case "atiptaxx"
                Return "Controller for inbuilt audio - not required and can be safely removed."
            Case "Cmaudio"
                Return "Controller for inbuilt audio - not required and can be safely removed."
            Case "CTDVDDet"
                Return "Auto-detect and play DVD with certain software - not required."
            Case "cftmon.exe"
                Return "Alternate language input driver for Office XP - Not required but cannot usually be removed."
            Case "CTHELPER"
                Return "Plugin manager for creative drivers - may not be required."
            Case "jusched-Java Quick Start"
                Return "Autostarts certain Java components - Not Required!"
            Case "UfSeAgnt.exe"
                Return "Component of Trend Micro Internet Security. Should NOT be deleted."
            Case "CTsysVol"
                Return "Creative sound card volume controls. Can be deleted."
            Case "CTsysVol"
                Return "Creative sound card volume controls. Can be deleted."
            Case "Malwarebytes' Anti-Malware"
                Return "Sets Malwarebytes Anti-Malware realtime protection module to start with Windows."
            Case "avast5"
                Return "Launches avast5 antivirus to protect your computer. Do not remove if avast is installed."
            Case "SunJavaUpdateSched"
                Return "Runs the Java Runtime Environment update checker when Windows starts. Can be safely removed."
            Case "Google Update"
                Return "Runs at startup to update Google Software, such as Chrome."
            Case "IntelliPoint"
                Return "Provides Microsoft Standard Mouse/Keyboard software to have additional features."
            Case "itype"
                Return "Provides Microsoft Standard Mouse/Keyboard software to have additional features."
            Case "Flock Update"
                Return "Automatically updates Flock web browser in the background."
            Case "iTunesHelper"
                Return "Loads certain iTunes components into memory to decrease iTunes loading time. Removal recommended."
            Case "SSDMonitor"
                Return "Used by PCTools software such as Registry Mechanic or Spyware doctor to monitor your system."
            Case "InternodeUsage"
                Return "Provides Internode customers with monthly internet usage information. Can be removed."
            Case "CCEnhancer"
                Return "Downloads the latest CCleaner definitions on system start. Can be removed."
            ' Ends here for any request not listed above, including a known name with different
            ' spelling, extra whitespace or a different path. Callers detect a miss only by
            ' comparing the result with this literal.
            Case Else
                Return "Unknown Item."
        End Select
    End Function

End Class
