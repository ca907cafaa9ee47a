' Stands in for the vendor framework's enumerations (TELTANORSystem.ConstantsAndStructures and the older
' QSSSystem.ConstantsAndStructures): only the values the program names.

Namespace TELTANORSystem.ConstantsAndStructures

    ''' <summary>A Module, so that its enums are reachable as TELTANORSystem.ConstantsAndStructures.DATA_FORM_MODE too.</summary>
    Public Module TELTANOREnumerations

        ''' <summary>Form modes. The many names are aliases used by different forms: names of the same mode share
        ''' a value (0 none/query, 1 inquiry, 2 add, 3 change, 4 delete, 5 copy; others their own). A form's own name
        ''' for a branch takes the value of the mode frmMain opens it in that the branch serves (a form's "none",
        ''' "lock" or "find" branch is its inquiry).</summary>
        Public Enum DATA_FORM_MODE
            _QSSL_NO_MODE = 0
            AC_ADD = 2
            AC_CHG = 3
            AC_NOP = 1
            Add = 2
            ADD_DATA_MODE = 2
            ADD_MODE = 2
            ADD_NEW_MODE = 2
            Add_Record = 2
            ADD_RECORD_MODE = 2
            ADD_REQUEST = 2
            ADDMODE = 2
            AddNoInit = 10
            ADDREC = 2
            AddRecMode = 2
            AddRecord = 2
            AddRecordMode = 2
            AddWithInit = 2
            AM_ADD = 2
            AM_EDIT = 3
            AM_NONE = 0
            BLANK_MODE = 0
            BLANK_SCREEN = 1
            BREAK_MODE = 1 ' frmDAPNMF's state after a save, as its Inspect (ViewMode) leaves it
            BROWSE_MODE = 12 ' frmDAPNMF and frmTT08MF read it as browsing (as 3, a changed supervisor would go unmarked), frmJCMF as Change
            ByValInsertMode = 2
            ByValUpdateMode = 3
            CHANGE = 3
            CHANGE_DATA_MODE = 3
            CHANGE_MODE = 3
            CHANGE_RECORD_MODE = 3
            ChangeMode = 3
            ChangeRecMode = 3
            ChangeRecordMode = 3
            ClearMode = 1
            cModeAdd = 2
            cModeNotSet = 1
            cModeUpdate = 3
            COPY = 5
            DATA_ACCESS_READ_ONLY = 1
            DATA_ADD_MODE = 2
            DATA_ENTRY_MODE_NONE = 0
            DATA_ENTRY_MODE_RECORD_ADD = 2
            DATA_ENTRY_MODE_RECORD_EDIT = 3
            DATA_ENTRY_MODE_RECORD_RETRIEVED = 1
            DATA_FORM_MODE_ADD = 2
            DATA_FORM_MODE_ADD_NEW = 2
            DATA_FORM_MODE_ADD_ONLY = 2
            DATA_FORM_MODE_DISPLAY_ONLY = 1
            DATA_FORM_MODE_EDIT = 3
            DATA_FORM_MODE_EDIT_CURRENT_RECORD = 3
            DATA_FORM_MODE_NONE = 1
            DATA_FORM_MODE_UPDATE_ONLY = 3
            DATA_INACTIVE_MODE = 1
            DATA_LOOKUP_MODE = 14
            DATA_MODE_ADD = 2
            DATA_MODE_INSPECT = 1
            DATA_MODE_UPDATE = 3
            DATA_MODE_VIEW = 1
            DATA_UPDATE_MODE = 3
            DataEntryMode = 15
            ddfmNewRecord = 2
            DEL_MODE = 4
            DELETE = 4
            DELETE_MODE = 4
            DeleteMode = 4
            DF_ADD = 2
            dfAdd = 2
            dfAmbiguous = 1
            dfDelete = 4
            dfEdit = 3
            DFM_MODE_ADD = 2
            DFM_MODE_EDIT = 3
            DFM_MODE_VIEW = 1
            dfmDELETE_MODE = 4
            dfmInquiry = 1
            dfmNew = 2
            dfmUpdate = 3
            dfNone = 1
            DISPLAY_MODE = 1
            DisplayMode = 1
            DM_ADD = 2
            DM_LOCKED = 1
            DM_NONE = 1
            DM_UPD = 3
            DM_UPDATE = 3
            dmModeAdd = 2
            dmModeEdit = 3
            dmModeNone = 0
            eAdd = 2
            eAddMode = 2
            eDataInquiry = 1
            eDeleteMode = 4
            Edit = 3
            EDIT_MODE = 3
            EDIT_REQUEST = 3
            EditExistingData = 3
            EditMode = 3
            EditRecMode = 3
            EditRecord = 3
            eEdit = 3
            eEditMode = 3
            eLockMode = 1
            eMenuDrivenMode = 1
            eModeAdd = 2
            eModeReadOnly = 1
            eModeUndefined = 1
            eModeUpdate = 3
            ENTRY_MODE = 2
            FIND_MODE = 1
            FindMode = 1
            FM_ADD = 2
            FM_EDIT = 3
            FM_VIEW = 1
            FORM_MODE_ADD = 2
            FORM_MODE_UPDATE = 3
            FORMMODE_ADD = 2
            FORMMODE_EDIT = 3
            FORMMODE_NORMAL = 1
            Impact = 2
            INQUIRE_MODE = 1
            INQUIRY_MODE = 1
            InquiryMode = 1
            INSERT_MODE = 2
            InsertMode = 2
            INSP_MODE = 2
            Inspect = 1
            INSPECT_DATA_MODE = 1
            INSPECT_MODE = 1
            INSPECT_RECORD_MODE = 1
            INSPECTION = 1
            InspectMode = 1
            LoadMode = 1 ' frmDAPNMF tests it for the state its Inspect (ViewMode) leaves it in
            LOOKUP_MODE = 1
            MAINT_MODE = 26
            Maintenance = 27
            mdDataEntry = 28
            MODE_ADD = 2
            MODE_CHANGE = 3
            MODE_COPY = 5
            MODE_DELETE = 4
            MODE_EDIT = 3
            MODE_ERROR_CORRECTION = 2 ' frmJCMF's add, the mode frmMain's Add New gives it: its add without preload starts empty (as 3, it preloaded the current row)
            MODE_INITIAL_STATE = 0
            MODE_INQUIRE = 1
            MODE_NONE = 1
            MODE_READONLY = 1
            MODE_UNDEFINED = 0
            MODE_UPDATE = 3
            MODE_VIEW = 1
            ModeAdd = 2
            ModeDisplay = 1
            ModeEdit = 3
            MODELESS_MODE = 1
            ModeNone = 1
            ModeNull = 1
            ModeUndefined = 1
            ModeUpdate = 3
            ModeView = 1
            MODIFY_CALLER = 3
            MODIFY_MODE = 3
            ModifyMode = 3
            Navigating = 32
            NEWRECORD = 0 ' frmTT01MF enters it when its shown table is deleted and tests for it as NO_RECORD_MODE
            NO_DATA_MODE = 1
            NO_MODE = 1
            NO_RECORD_MODE = 0
            NO_RECORDS_MODE = 0
            NONE = 0
            NONE_MODE = 1
            NotSet = 1
            OPEN_MODE = 33
            qdfmAdd = 2
            qdfmView = 1
            QUERY_MODE = 1
            QueryMode = 0
            QUERYMODE_MODE = 1
            READ_FORM_MODE = 1
            READ_MODE = 1
            READ_ONLY_MODE = 1
            ReadMode = 1
            ReadOnlyMode = 1
            ScreenIsVirgin = 0
            SearchMode = 34
            SELECT_MODE = 1
            SelectMode = 1
            ShowOnly = 1
            StructGridDisplayForEdit = 3
            StructGridEdit = 2
            StructInit = 1
            teltanor_ALLMAINTENANCEMODE = 39
            teltanorAdd = 2
            teltanorChange = 3
            teltanorInspect = 1
            TransactionAdd = 2
            TransactionDisplay = 1
            TransactionEdit = 3
            TransactionMode = 40
            Undefined = 0
            UNDEFINED_MODE = 0
            UPDATE_MODE = 3
            Update_Record = 3
            UpdateMode = 3
            v_Add = 2
            v_Query = 1
            v_Update = 3
            vbModeAdd = 2
            vbModeEdit = 3
            vbModeView = 1
            VIEW = 1
            VIEW_CALLER = 1
            VIEW_MODE = 1
            View_Only = 1
            ViewMode = 1
            ViewRecordMode = 1
            ZERO_RECORDS_MODE = 0
            ZeroMode = 0
        End Enum

        ''' <summary>frmACMF compares its mode with MODE_EDIT unqualified.</summary>
        Public Const MODE_EDIT As DATA_FORM_MODE = DATA_FORM_MODE.MODE_EDIT

        Public Enum TELTANORCaptionlabelPosition
            _QSSL_POS_NOT_SET
            Above
            Auto
            CaptionLabel_Left
            CaptionLabelAboveLeft
            CaptionLabelPosition_Top
            CaptionLeft
            clpLeft
            csTopLeft
            [Default]
            eLeftAlign
            eLeftMiddle
            Far
            LabelBefore
            Left
            LeftCenter
            LeftOfControl
            LeftOrTopsideOfObject
            LeftTop
            NoCaption
            None
            NORTH
            OnTop
            qblpLeft
            qCLP_LeftTop
            qclpLeftCenter
            qCLPLefttop
            QCP_Left
            qcplLeft
            qcpTopCenter
            qpsNone
            QSSCAPTIONLABEL_POS_LEFT
            TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
            TELTANOR_CAPTION_LEFT
            TELTANOR_CLABEL_POSITION_LEFT_TOP
            teltanorAssocCaptionPositionDEFAULT
            teltanorLeft
            Top
            TOP_LEFT
            TopLeft
            VAlignMiddleLeft
        End Enum

        Public Enum TELTANORControlGrowToFitSpecs
            _QSSL_GROW_TO_FIT_NOT_SET
            AllAvailableSpace
            Both
            Compress_to_MRV
            ControlGrowToFit_NoGrow
            csGrowToLeft
            [Default]
            eGrowToNone
            eNone
            ggtfNone
            GrowDisabled
            GrowNone
            GrowToDesiredSize
            Left
            NoGrow
            NoGrowing
            NoGrowToFit
            None
            NoResize
            NotAtAll
            NotGrowing
            Off
            qcgfsFixedSize
            QGS_None
            QGS_Width
            qgtfsNoGrow
            qgtsFitNone
            Right
            TELTANOR_CTRL_GROW_DO_NOT_GROW
            TELTANOR_GROWTOFIT_NONE
            TELTANORControlGrowsToLeftOrRight
            teltanorGrowNone
            TELTANORNoGrow
            teltanorNone
            Up
            YESGrowTowardsxx
        End Enum

        Public Enum TELTANORDateOnErrorSpecs
            _QSSL_NO_DATE
            Blank
            Current
            CurrentDate
            DateDefault
            doe2Default
            eLeaveAsIs
            ERR_EMPTYWITHCLOSEST
            LeaveAsIs
            NoAction
            None
            Now
            PreserveError
            qdeToday
            qdoeBlank
            qDOEUseAppDefault
            qdpCurrentDate
            qemptyDate
            QSSON_ERROR_ISBLANK
            QuitApplication
            ReturnBlank
            ReturnTodaysDate
            SetToNothing
            teltanorAllowZeroDate
            Today
            UseCurrentDateAndTime
            Zero
        End Enum

        Public Enum TELTANORDatePickerStyle
            _QSSL_ADVANCED_STYLE
            _QSSL_NO_ADVANCED_STYLE
            BorderlessControl
            BunifuDatePickerStyleLight
            ControlIsAlone
            DataEntry
            [Date]
            DateControl
            DatePickerWithDropdown
            DATESTYLE
            [Default]
            DefaultCalendar
            DEFAULTSTYLE
            Enhanced
            eUsesTextbox
            Mask
            MaskedTextBox
            MaxDateValue
            MMDDYYYY
            MonthCalendar
            MonthYearOnly
            Multiline
            Normal
            NumericOnly
            OnlyDate
            Picker
            Popup
            qdpDateOrTimeStyle
            qdpDateTimePicker
            qdsUseCustomFormat
            QSSDATEPICKER_EDITABLE
            QSSDATEPICKER_NOTEDITABLE
            Standard
            TELTANOR
            TELTANOR_ComboDate
            teltanorDateCurrent
            teltanorDateDefault
            Textbox
            UnwantedBorder
            ValueAsText
            Vista
        End Enum

        Public Enum TELTANORDateTimeFormat
            _QSSL_MMDDYYYY
            [Date]
            DateOnly
            DateOnlyGeneric
            DateOnlyNumeric
            dShort
            dtFormated
            efdShortDateFormat
            FourDigitYear
            MDY
            MM_dd_yyyy
            MMDDCCYY
            MMddyyyy
            MMddyyyy_slash
            qdtfDateOnly
            qDTFMMDDYYYY
            QSSDATETIME_DATEONLY
            Short_12_HourFormat
            ShortDate
            teltanorFormatCurrent
            teltanorMMDDYYYY
            Unformatted8CharacterDate
            UnSpecified
            US_DateOnly
            USA_Date
            USUniversal
            XPDateInForm
            Year_4
            YYYY_MM_DD_DASH
        End Enum

        Public Enum TELTANORStatusStripMode
            _QSSPK_RECORD_MODE
            ACCESSMODE
            AddNewRecord
            AllForms
            AutoAll
            CLOSED_DEPENDENT
            Compact
            Complex
            DATA_FORM_DATAMODE
            DataAccessModeOnly
            DatabaseAndMessage
            DataEntry
            DataEntryMode
            DataForm
            DBROOTFILE_SS
            DefaultMode
            DragDrop
            DynamicChange
            DynamicMenuMode
            eFormLevel
            eForms
            eModeStandard
            [Erase]
            Exclusive
            FiltersRecordsQuery
            Form_Specific
            FORMMODE
            Maintenance
            Master
            MasterFile
            MASTERFILE_MODE
            MessageAndDataAccessMode
            Messages
            ModalHideBoth
            Mode_ActivityClass
            MODE_RTFM
            ModeAndUser
            modeMainLevelWithContext
            [Module]
            None
            Normal
            NormalProcessing
            NUMERIC_MODE
            PERSONNEL
            ReadOnlyMode
            Ready
            RECORD_MODE
            Siblings
            SingleField
            SingleForm
            SingleLineMode
            SingleRecord
            ssGoBackMode
            SSM_NORMAL
            ssModeManual
            Standard
            STANDARD_BC
            STANDARD_MODE
            StandardMode
            STATUS_STRIP
            STATUS_STRIP_NULL
            StatusNoEntry
            STATUSSTRIP_MODE_METER
            STATUSSTRIP_Standard
            STD_PROGRESS
            SVL_PANELS
            teltanor_DATAFORMSTATUSLINE
            TELTANOR_PaneSystemDefault
            TELTANORDisplay
            teltanorStandaloneMode
            TELTANORStatusStripModeData
            UI
            USE_MODE
            UseFullStyle
            v_StandardOpening
            VERTICAL_SINGLE
            Window
        End Enum

        Public Enum TELTANORTextSpec
            _QSSL_TEXT_ALL
            All
            ALL_CHARACTERS
            AllCharacters
            allchars
            AllowAll
            AllowNumbers
            AllText
            Alpha_Numeric
            Alphabets_Only
            Alphanumeric
            [Any]
            AnyCharacter
            ANYTHING
            CapitalLettersSpaceAndNumbers
            CharacterSet
            CURRENCY_DOLLAR
            DigitsOnly
            eANY
            EditType
            Everything
            ExtendedCharSet
            FLOAT_4_DECIMAL
            General
            GeneralAllCharacters
            GeneralText
            InitialCapOnly
            [Integer]
            LettersAndNumbersOnly
            Money
            Name
            None
            NoPreference
            Normal
            NormalText
            Number
            Numbers
            Numbers_only
            NumbersOnly
            Numeric
            NUMERIC_CHARACTERS
            NumericCharactersOnly
            NumericIntegers
            NumericOnly
            QTS_ALL
            QTS_DECIMAL_ONLY
            qtsAlphaNumeric
            qTSgeneric
            qtsNone
            TELTANOR_CURRENCY
            TELTANOR_STRING
            TELTANOR_TXTSPEC_TEXT
            teltanorAlphaNumeric
            Text
            TextSpec_AlphaNumeric
            Time
            UseDefault
            v_Alpha
            v_AlphaNumbers
        End Enum

    End Module

    ''' <summary>Column indexes of the main form's grid for the tax-table files (effective date, then name).</summary>
    Public Enum GridColumns
        EFFECTIVE_DATE = 0
        NAME = 1
    End Enum

End Namespace

Namespace QSSSystem.ConstantsAndStructures.QSSEnumerations

    ''' <summary>Form modes. The many names are aliases used by different forms: names of the same mode share
    ''' a value (0 none/query, 1 inquiry, 2 add, 3 change, 4 delete, 5 copy; others their own), as in TELTANOREnumerations.</summary>
    Public Enum DATA_FORM_MODE
        ADD_RECORD_MODE = 2
        ADMS_ADD_MODE = 2
        ADMS_DISPLAY_MODE = 1
        ADMS_EDIT_MODE = 3
        DATA_FORM_MODE_ADD = 2
        DATA_FORM_MODE_NONE = 1
        DATA_FORM_MODE_UPDATE = 3
        INQUIRE_RECORD_MODE = 1
        ModeAdd = 2
        ModeEdit = 3
        ModeNA = 1
        ModeNoMode = 1
        ModeUpdate = 3
        None = 0
        ocMODEAdd = 2
        QssFormMode_Add = 2
        QssFormMode_Edit = 3
        QssFormMode_View = 1
        UPDATE_RECORD_MODE = 3
    End Enum

    Public Enum QSSCaptionlabelPosition
        LabelOnLeft
        Left
        LeftOfControl
        ocLEFT
        QSSAssociateLabelPositions_Top
        QssCaptionlabelPosition_Left
        QSSTop
        TopLeft
        ucsTopLeft
    End Enum

    Public Enum QSSControlGrowToFitSpecs
        GrowToFitNone
        None
        Normal
        ocGrowNone
        QssControlGrowToFitSpecs_None
        ucsNoGrow
    End Enum

    Public Enum QSSDateOnErrorSpecs
        ClearDate
        ocDTErrorSystemdate
    End Enum

    Public Enum QSSDatePickerStyle
        ocDatePickStandard
        Standard
    End Enum

    Public Enum QSSDateTimeFormat
        FormatMMddyyyy
        ocDisplayYEAR
    End Enum

    Public Enum QSSStatusStripMode
        AllFromTop
        Normal
        ocStatusStripSystem
        QSS_STATUSSTRIP_STANDARD_MODE
        QSSMainFormStatusStrip
        QssStatusStripMode_All
        SSS_MODE_GLOBAL
        v9_style
    End Enum

    Public Enum QSSTextSpec
        AlphaNumeric
        GeneralText
        None
        Numeric
        NumericOnly
        ocTEXTANY
    End Enum

End Namespace
