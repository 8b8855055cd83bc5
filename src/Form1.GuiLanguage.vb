' Defines, nested inside the main form class, a set of public string fields that each start out
' holding English interface text: month abbreviations, menu and tab captions, column-style
' headings, message-box captions and messages, and status texts. The class has no methods or
' logic, so a new instance simply holds the complete English text set. Because every field is
' public and writable, other code can replace any entry individually, and any entry that is not
' replaced keeps its English text. Option Explicit On requires every variable in the file to be
' declared.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Sprache"
    ''' <summary>
    ''' Every member is a public String field with an English initial value, so the class works as a
    ''' plain record of interface texts; its fields can be read or overwritten directly with no
    ''' accessor in between.
    ''' </summary>
    Public Class Klasse_GuiLanguage
        ''' <summary>
        ''' Starts as "English", matching the language of all the other initial values; unlike them
        ''' it names the language instead of holding text shown as a caption or message.
        ''' </summary>
        Public NameDerSprache As String = "English"
        ''' <summary>
        ''' Twelve three-letter month abbreviations, one field per month, in calendar order from Jan
        ''' to Dec.
        ''' </summary>
        Public Jan As String = "Jan"
        Public Feb As String = "Feb"
        Public Mar As String = "Mar"
        Public Apr As String = "Apr"
        Public May As String = "May"
        Public Jun As String = "Jun"
        Public Jul As String = "Jul"
        Public Aug As String = "Aug"
        Public Sep As String = "Sep"
        Public Oct As String = "Oct"
        Public Nov As String = "Nov"
        Public Dec As String = "Dec"
        Public no_savefile_loaded As String = "No savefile loaded"
        Public KillAllAliens As String = "Kill all aliens"
        Public Menu As String = "Mainmenu"
        Public MenuCreateBackup As String = "Create backup"
        Public CantDetermine As String = "Can't determine XCOM version."
        Public Settings As String = "Settings"
        Public SavegameDetails As String = "Savegame details"
        Public SavegameName As String = "Savegame-Name:"
        Public SavegamePath As String = "Savegame-Path"
        Public Paths As String = "Paths"
        Public CraftWeaponNotFound As String = "Craftweapon could not be determined!"
        Public MaxFuelNotFound As String = "'fuel' could not be determined!"
        Public MaxAmmoNotFound As String = "'ammo' could not be determined!"
        Public Repair_RefuelCrafts_ReloadCraftweapons As String = "Repair and refuel crafts, reload craftweapons"
        ''' <summary>
        ''' Ends with a colon so it reads as a field label, while FUNDSUpper further down holds the
        ''' uppercase form of the same word without a colon.
        ''' </summary>
        Public Funds_lower As String = "Funds:"
        Public SwitchIronman As String = "Switch IRONMAN"
        Public CompleteResearch As String = "Speed up researches"
        Public SpeedUpPNextProduction As String = "Speed up (next) production"
        Public HealBleadingWounds As String = "Heal bleeding wounds"
        Public HealWoundedSoldiers As String = "Heal wounded soldiers"
        ''' <summary>
        ''' Uppercase entries like these are heading-style texts; the field names SoldierNAME and
        ''' SoldierRANK carry a prefix, but their values are just NAME and RANK.
        ''' </summary>
        Public SoldierNAME As String = "NAME"
        Public SoldierRANK As String = "RANK"
        Public ARMOR As String = "ARMOR"
        Public MISSIONS As String = "MISSIONS"
        Public AddFile As String = "Add file"
        Public KILLS As String = "KILLS"
        Public GENDER As String = "GENDER"
        Public LOOK As String = "LOOK"
        Public WOUNDRECOVERY As String = "WOUND RECOVERY"
        Public TIMEUNITS As String = "TIME UNITS"
        Public STAMINA As String = "STAMINA"
        Public HEALTH As String = "HEALTH"
        Public BRAVERY As String = "BRAVERY"
        Public REACTIONS As String = "REACTIONS"
        Public FIREACC As String = "FIRING ACCURACY"
        Public THROWACC As String = "THROWING ACCURACY"
        Public MELEEACC As String = "MELEE ACCURACY"
        Public STRENGTH As String = "STRENGTH"
        ''' <summary>
        ''' CURRENTSTATS and NEWSTATS form a pair, "CURRENT" and "NEW", for showing an existing
        ''' value next to its replacement.
        ''' </summary>
        Public CURRENTSTATS As String = "CURRENT"
        Public NEWSTATS As String = "NEW"
        Public DETAILS As String = "DETAILS"
        Public FUNDSUpper As String = "FUNDS"
        Public DIFFICULTY_LEVEL_Upper As String = "DIFFICULTY LEVEL"
        Public WARNING_BY_THE_COUNCIL As String = "WARNING BY THE COUNCIL"
        ''' <summary>
        ''' Both phrases end in "to" with no value, so a number or choice has to follow them to
        ''' complete the sentence.
        ''' </summary>
        Public SetAllSoldiersStatsTo As String = "Set all soldierstats to"
        Public SetAllAquanautsStatsTo As String = "Set all aquanautstats to"
        ''' <summary>
        ''' Two parallel sets of wording sit side by side: M.C.-STRENGTH, M.C.-SKILL, M.C.-TRAINING,
        ''' FLYING SUB and Aquanauts on one side, and PSIONIC STRENGTH, PSIONIC SKILL, PSIONIC
        ''' TRAINING, CRAFT and Soldiers on the other.
        ''' </summary>
        Public MCStrength_Upper As String = "M.C.-STRENGTH"
        Public MCSkill_Upper As String = "M.C.-SKILL"
        Public FlyingSub As String = "FLYING SUB"
        Public MCTraining As String = "M.C.-TRAINING"
        Public Aquanauts As String = "Aquanauts"
        Public PsiStrength_Upper As String = "PSIONIC STRENGTH"
        Public PsiSkill_Upper As String = "PSIONIC SKILL"
        Public CRAFT As String = "CRAFT"
        Public PsiTraining As String = "PSIONIC TRAINING"
        Public Soldiers As String = "Soldiers"
        Public SelectCraft As String = "Select craft:"
        Public DifficultyLevel As String = "Difficulty level:"
        Public RemoveWarning As String = "Remove warning from the council of funding nations"
        Public SpeedUpTransfers As String = "Speed up transfers and purchases"
        Public BaseFacilities As String = "Base facilities"
        Public Crafts As String = "Crafts"
        Public Items As String = "Items"
        Public Productions As String = "Productions"
        Public Research As String = "Researches"
        Public General As String = "General"
        Public TooltipTitle As String = "Information"
        Public FirstSetOPENXCOMPath As String = "You must first specify the path of 'openxcom.exe'."
        Public CantCreateLanguageFile As String = "Can't save language-file."
        Public CantCreateDirectory As String = "Can't create directory."
        Public Initializing As String = "Initializing... please wait"
        Public Backgroundimage As String = "Backgroundimage"
        Public UnknownVersion As String = "unknown XCOM-version"
        Public CaptionError As String = "Error"
        Public NoLanguageFiles As String = "No language-files found!"
        Public OXCOMPathNeeded As String = "'openxcom.exe'-Path required"
        Public SelectOpenXCOMexe As String = "Please select the file 'openxcom.exe'."
        Public CaptionOpenXCOMexe As String = "Select 'openxcom.exe'"
        Public ChooseOK As String = "Choose 'OK' to continue."
        ''' <summary>
        ''' The leading space lets this sentence be joined directly after another one, such as
        ''' ChooseOK, giving "Choose 'OK' to continue. Otherwise the application will be
        ''' terminated." with no extra separator.
        ''' </summary>
        Public OtherwiseTerminate As String = " Otherwise the application will be terminated."
        ''' <summary>
        ''' Each Caption field pairs with the message field that shares its stem, for example
        ''' CaptionSelectGUILanguage with SelectGUILanguage, and CaptionOpenXCOMexe with
        ''' SelectOpenXCOMexe.
        ''' </summary>
        Public CaptionSelectGUILanguage As String = "Select GUI-Language"
        Public SelectGUILanguage As String = "Please select your preferred a GUI-language."
        Public CaptionSelectXCOM1Language As String = "Select XCOM1-language"
        Public SelectXCOM1Language As String = "Please select a language for XCOM1."
        Public CaptionSelectXCOM2Language As String = "Select XCOM2-language"
        Public SelectXCOM2Language As String = "Please select a language for XCOM2."
        ''' <summary>
        ''' Lowercase single word, unlike most entries, so it can appear in the middle of a
        ''' sentence.
        ''' </summary>
        Public STR_File As String = "file"
        Public CaptionConfirm As String = "Confirm!"
        Public DeactivatBackup As String = "Do you really want to deactivate creating a backup?"
        Public NotRecommended As String = "This is explicitly not recommended!"
        Public DoubleKlickToSelect As String = "Double click to select background image."
        ''' <summary>
        ''' The only two gender values provided; any display of gender text chooses between these
        ''' two fields.
        ''' </summary>
        Public Male As String = "Male"
        Public Female As String = "Female"
        ''' <summary>
        ''' Singular and plural of the same unit: a count of 1 needs OneDay ("1 day") and a count of
        ''' 3 needs FewDays ("3 days"), so whichever code formats a count has to pick the field.
        ''' </summary>
        Public OneDay As String = "day"
        Public FewDays As String = "days"
        Public Unassigned As String = "Unassigned"
        Public Transfers As String = "Transfers"
        Public Open As String = "Open"
        Public Save As String = "Save"
        Public Undo As String = "Creating the original state"
        Public SaveAs As String = "Save as..."
        Public Icon As String = "App-Icon"
        Public Random As String = "Random"
        Public Quit As String = "Quit"
        Public FinishBuildings As String = "Finish buildings"
        Public Modifications As String = "Modifications"
        Public IRONMAN As String = "IRONMAN"
        Public FileNotFound As String = "File does not exist."
        Public FileNotProcessed As String = "File could not be processed"
        Public Enhancedmode As String = "Enhanced mode"
        Public DoneClick As String = "Done! (mouseclick)"
        Public NoChanges As String = "There are no changes to save."
        Public Apply As String = "Apply"
        Public Finished As String = "Changes applied!"
        Public CaptionInformation As String = "Information"
        Public UnexpectedResearch As String = "Unexpected file structure: Research"
        Public UnexpectedTransfer As String = "Unexpected file structure: Transfer"
        Public UnexpectedProduktion As String = "Unexpected file structure: Production"
        Public ChangeDisplayedNameCaption As String = "Change displayed name in OPENXCOM, when using 'save as'"
        ''' <summary>
        ''' The three choices that go with ChangeDisplayedNameCaption above.
        ''' </summary>
        Public ChangeDisplayedNameNever As String = "Never"
        Public ChangeDisplayedNameManually As String = "Manual input"
        Public ChangeDisplayedNameAutomatically As String = "Automatically change to the specified file name"
        ''' <summary>
        ''' Both start in lowercase and complete a sentence, so some subject text has to come before
        ''' them.
        ''' </summary>
        Public successfully As String = "was successfully."
        Public failed As String = "has failed."
        Public EnterDisplayName As String = "Please enter display name"
        Public UnknownSetting As String = "Setting was not found."
        Public MissingRuleset As String = "Required ruleset Not found, so Not all possible options are available."
        Public BackupFailed As String = "The backup has failed!"
        Public BackupCreated As String = "Backup successfully created."
        Public MessageUndo As String = "Original condition was restored."
        ''' <summary>
        ''' Second sentence that follows MessageUndo.
        ''' </summary>
        Public MessageUndo1 As String = "You can now save the contents of the original savegamefile."
        Public ContinueWithoutBackup As String = "Do you want to continue with saving the data to the original file without creating a backup?"
        Public SupressMessageBoxes As String = "Suppress message boxes"
        Public OverwriteBackup As String = "Overwrite existing backup without demand"
        Public ModNotFound As String = "A used mod could not be found. As a result, some translations may not be found and crafts can not be repaired, refueled or armed."
        Public OverwriteBackupQuestion As String = "There is already a backup file, do you want to overwrite it?"
        ''' <summary>
        ''' The time 23:30 is part of the literal text, so the caption names that fixed time.
        ''' </summary>
        Public SetClock As String = "Set clock To 23:30"
        Public Information As String = "Information"
        Public Changelog As String = "Changelog"
        Public About As String = "about"
        Public LineNotFound As String = "Line could not be determined."
        Public CaptionCancelByUser As String = "Canceled by user"
        Public SaveCanceledByUser As String = "The saving process was aborted by the user."
        Public IconError As String = "There is a problem with setting the application icon. Now using default icon."
        Public SettingsResetted As String = "Application settings have been reset."
        Public ProcessingSaveFile As String = "Processing savegamefile - please wait..."
        Public ProcessingRulesets As String = "Processing rulesets - please wait..."
        Public PlayMusic As String = "Background music"
        ''' <summary>
        ''' Parenthesised note worded to go with KillAllAliens.
        ''' </summary>
        Public KillAllAliensNoRecovery As String = "(Neither corpse nor items of the aliens killed in this way will be recovered!)"
        Public SetWarning As String = "Set warning from the council of funding nations"
        Public CRAFTWEAPON As String = "WEAPON"
        Public AMMO As String = "AMMO"
        Public FUEL As String = "FUEL"
        Public ReOpen As String = "Reopen"
        ''' <summary>
        ''' The units are part of the heading text, such as percent here, days for BUILDTIME, days
        ''' and hours for REMAININGTIME and hours for DELIVERYTIME, so values shown under these
        ''' headings must be in those units.
        ''' </summary>
        Public DAMAGE As String = "DAMAGE (%)"
        Public STATUS As String = "STATUS"
        Public Line As String = "Line"
        Public SPENTSOFAR As String = "TIME SPENT SO FAR"
        Public SPENTREQUIRED As String = "TIME REQUIRED"
        Public ASSIGNEDSCIENTISTS As String = "ASSIGNED SCIENTISTS"
        Public STORED As String = "STORED"
        Public ShowAllAliens As String = "Show all Aliens on map"
        Public BattlegameCheats As String = "Battlegame-cheats"
        Public ASSIGNEDENGINEERS As String = "ASSIGNED ENGINEERS"
        Public AMOUNT As String = "UNITS TO BE PRODUCED"
        Public QUANTITY As String = "QUANTITY"
        Public BUILDTIME As String = "BUILDTIME (DAYS)"
        Public INFINITE As String = "INFINITE PRODUCTION"
        Public SELL As String = "SELL PRODUCED UNITS"
        Public UnexpectedError As String = "Unexpected Error"
        Public InformDev As String = "Please send this data To the developer:"
        Public REMAININGTIME As String = "REMAINING TIME (DAYS / HOURS)"
        Public DELIVERYTIME As String = "DELIVERY TIME (HOURS)"
        ''' <summary>
        ''' The wording asks the user to answer 'Yes' or 'No', so whatever dialog shows this text
        ''' needs Yes and No buttons for it to make sense.
        ''' </summary>
        Public IncorrectProduction As String = "The selected production contains invalid data regarding the time spent so far. You can select 'Yes' to make an automatic correction or 'No' to leave the data as is is, but this will not allow this production to be edited."
    End Class
#End Region

End Class
