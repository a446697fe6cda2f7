Module frmMain

    ''' <summary>
    ''' Keep the version text here in step with Versione.
    ''' </summary>
    Public VersioneSoftware As String = "DxR Terminal v. 1.03"
    Public Versione As String = "v. 1.03"
    Public PathApplicazione As String                                'path relativo dell'applicazione
    Public Utente As String                                          'Utente della connessione
    Public intIDScheda As Short
    Public intIDSchedaColl As Integer

    Public int5060HZ As Integer
    Public strTipoStrumento As String
    Public intScalaVolt As Integer

    Public Volts, Voltsx10, RifVolts, Hertz, Hertzx10, RifHertz, Amp, AmpThreshold As UShort
    Public AmpInt, AmpThresholdInt As UShort

    'EEPROM Parameters
    Public intComPort, intComPortSelect As Integer
    Public FlagComm As Short
    Public StatComm As Integer
    Public SwitchComm3 As Integer
    Public ErrComm As Integer
    Public EEpProg As Integer
    Public udtEEPROMAllarmi(36) As Double
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 33 values (0 to 32) and covers map
    ''' positions 0 to 31.
    ''' </summary>
    Public udtEEPROM(32) As Double

    'mappatura EEPROM
    Public Const DER1 As Integer = 14
    Public Const VER_FIRM As Integer = 0
    Public Const ADDR_SLAVE As Integer = 1
    Public Const CONFIG_SW1 As Integer = 2
    Public Const N_SERIE_WH As Integer = 3
    Public Const N_SERIE_WL As Integer = 4
    Public Const K_TARA_RMS As Integer = 5
    Public Const K_TARA_AVG As Integer = 6
    Public Const K_TARA_VISU As Integer = 7
    Public Const MULTIF1 As Integer = 8
    Public Const MULTIF2 As Integer = 9
    Public Const ADDR_CONF As Integer = 10
    Public Const SHIFT_P As Integer = 11
    Public Const SHIFT_I As Integer = 12
    Public Const KP2KI As Integer = 13
    Public Const LIMITE_VOUT As Integer = 14
    Public Const P_VEXT As Integer = 15
    Public Const VARIAZ_MAX_VEXT As Integer = 16
    Public Const DELAY_SELECT_APO As Integer = 17
    Public Const STEP_SP_VAR As Integer = 18
    Public Const P_VOLT As Integer = 19
    Public Const P_STAB As Integer = 20
    Public Const P_HZ As Integer = 21
    Public Const P_AMP As Integer = 22
    Public Const PENDENZA_VF As Integer = 23
    Public Const RAMP_START As Integer = 24
    Public Const TEMPO_IN_CORTO As Integer = 25
    Public Const PAR_SOVRAVELOCITA As Integer = 26
    Public Const SOGLIA_F_SHUTDOWN As Integer = 27
    Public Const KI_REG As Integer = 28
    Public Const KP_REG As Integer = 29
    Public Const R_SCARICA As Integer = 30
    Public Const ADD_CSUM As Integer = 31

    'ADDR_CONF EEPROM(10)
    Public Const _CNFG_W_RMS As Short = 0            'BYTE ZERO
    Public Const _CNFG_W_STEP As Short = 1            'BYTE ZERO
    Public Const _CNFG_W_OFFSET As Short = 2          'BYTE ZERO
    Public Const _CNFG_W_32CP As Short = 3            'BYTE ZERO
    Public Const _CNFG_W_JUMP_5060 As Short = 4       'BYTE ZERO
    Public Const _CNFG_W_FREE_1 As Short = 5
    Public Const _CNFG_W_3PH As Short = 6             'BYTE UNO DEDICATO ALLE OPZIONI (IL FLAG DI 3 FASI ............)
    Public Const _CNFG_W_RAM_VEXT As Short = 7          'BYTE UNO DEDICATO ALL'UNICA OPZIONE IMPORTANTE
    'BYTE DUE
    Public Const _CNFG_W_TRIM0 As Short = 8             'TRIMMER NSERIE P0
    Public Const _CNFG_W_TRIM1 As Short = 9             'TRIMMER NSERIE P1
    Public Const _CNFG_W_TRIM2 As Short = 10             'TRIMMER NSERIE P2
    Public Const _CNFG_W_TRIM3 As Short = 11             'TRIMMER NSERIE P3
    Public Const _CNFG_W_EXT_IN As Short = 12           'deve essere 1 per connessione esterna
    Public Const _CNFG_W_DAC As Short = 13              'deve essere 1 per uscita
    Public Const _CNFG_W_VAL_J5060 As Short = 14
    Public Const _CNFG_W_NO_CTO As Short = 15           'Se presente non fa il CTO


    'maschera dei bit Start Macchina
    Public intL32, intL33, intL34, intL35 As Integer

    'maschera dei bit Stato Macchina 1
    Public STAT_0, STAT_1, STAT_2, STAT_2_Precedente, STAT_3 As Integer

    'maschera dei bit Stato Macchina 2
    Public intL42, intL43, intL44 As Integer
    Public intL45, intL55 As Integer

    'mapp tabella TTH/TTL allarmi
    Public Const TTH_A01 As Integer = 78
    Public Const TTL_A01 As Integer = 79

    Public Const TTH_A02 As Integer = 84
    Public Const TTL_A02 As Integer = 85

    Public Const TTH_A03 As Integer = 90
    Public Const TTL_A03 As Integer = 91

    Public Const TTH_A04 As Integer = 96
    Public Const TTL_A04 As Integer = 97

    Public Const TTH_A05 As Integer = 102
    Public Const TTL_A05 As Integer = 103

    Public Const TTH_A06 As Integer = 108
    Public Const TTL_A06 As Integer = 109

    Public Const TTH_A07 As Integer = 114
    Public Const TTL_A07 As Integer = 115

    Public Const TTH_A08 As Integer = 120
    Public Const TTL_A08 As Integer = 121

    Public Const TTH_A12 As Integer = 144
    Public Const TTL_A12 As Integer = 145

    ' EEprome
    Public intADDR_CONF, intP_VOLT, intP_STAB, intP_HZ, intP_AMP As UShort
    Public intDELAY_SELECT_APO As UShort
    Public intVARIAZ_MAX_VEXT As UShort
    Public intTEMPO_IN_CORTO As UShort
    Public intMULTIF1_, intMULTIF2_, intLIMITE_VOUT, intPHZ As UShort
    Public intPENDENZA_VF, intRAMP_START, intSTEP_SP_VAR As UShort

    ''' <summary>
    ''' This must keep the same bound as udtEEPROM.
    ''' </summary>
    Public udtEEPROMCopia(32) As Double

    Public intCiclicReadEnable As UShort
    Public intCiclicReadAddress As UShort
    Public intCiclicRead1 As Integer
    Public intCiclicRead2 As Integer
    Public intCiclicRead3 As Integer
    Public intCiclicRead4 As Integer
    Public intWordAddress, intWordData As UShort

    <STAThread()> _
    Public Sub Main()

        frmStart.Show()
        ' Timer counts seconds since midnight and CInt rounds, so the splash screen stays up for
        ' roughly 2.5 to 3.5 seconds. Timer starts again from zero at midnight: past it, a day is
        ' added back so that an end time after midnight is still reached.
        Dim intTempoFine As Integer = CInt(Timer + 3)
        Do While intTempoFine > Timer + If(intTempoFine - Timer > 4, 86400, 0)
            ' DoEvents keeps the splash screen painting and responsive while this loop waits.
            Application.DoEvents()
        Loop

        ' The trailing backslash lets a file name be appended directly.
        PathApplicazione = My.Application.Info.DirectoryPath & "\"
        Utente = "USER"

        ' The main window is shown before the splash is closed, so a window is always open.
        frmPrincipale.Show()
        frmStart.Close()

        ' This loop is the application's message pump and never ends by itself; Main returning
        ' would end the program.
        Do
            Application.DoEvents()
        Loop

    End Sub


End Module
