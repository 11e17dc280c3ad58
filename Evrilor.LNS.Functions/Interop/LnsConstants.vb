' Declares the numeric codes of the interop layer as enumerations, one per topic, with no logic of
' their own. Most enums reserve -1 for a member ending in Invalid, a few use 255 or -2 instead,
' and several have gaps or shared values, so member values cannot be assumed to be contiguous or
' unique. Raw numbers become these types through CType, which accepts any value of the underlying
' type, so a number with no matching member passes through unchecked.
Option Explicit On
Option Strict On

Namespace Interop

    ''' <summary>
    ''' Unlike most enums here, the Invalid member is 255 rather than -1, so a test for it must
    ''' compare with this member and not with a negative value.
    ''' </summary>
    Public Enum ConstAddressType As Short
        nrnAddressTypeTurnaround = 0
        nrnAddressTypeSubnetNode = 1
        nrnAddressTypeNeuronId = 2
        nrnAddressTypeBroadcast = 3
        nrnAddressTypeGroup = 4
        nrnAddressTypeInvalid = 255
    End Enum

    ''' <summary>
    ''' Each value n pairs with the name ratio 8 times 2 to the n: value 3 gives 8 x 8 = 64,
    ''' nrnCommClockRatio_64To1, and 7 gives 1024. The members are contiguous from 0 to 7, so any
    ''' other value except -1 matches no member.
    ''' </summary>
    Public Enum ConstCommClockRatio As Short
        nrnCommClockRatio_Invalid = -1
        nrnCommClockRatio_8To1 = 0
        nrnCommClockRatio_16To1 = 1
        nrnCommClockRatio_32To1 = 2
        nrnCommClockRatio_64To1 = 3
        nrnCommClockRatio_128To1 = 4
        nrnCommClockRatio_256To1 = 5
        nrnCommClockRatio_512To1 = 6
        nrnCommClockRatio_1024To1 = 7
    End Enum

    ''' <summary>
    ''' The values are sparse (0, 12, 14, 23, 30), so this enum cannot be stepped through by
    ''' counting; use Enum.GetValues or explicit cases instead.
    ''' </summary>
    Public Enum ConstCommPinDir As Short
        nrnCommPinDirInvalid = -1
        nrnCommPinDirBlanck = 0
        nrnCommPinDirDirectDifferential = 12
        nrnCommPinDirDirectSingleEnded = 14
        nrnCommPinDirSpecialWakeupInput = 23
        nrnCommPinDirSpecialWakeupOutput = 30
    End Enum

    ''' <summary>
    ''' Value 5 follows 2 with no 3 or 4, so adding to a member does not step to the next one.
    ''' </summary>
    Public Enum ConstCommType As Short
        nrnCommTypeInvalid = -1
        nrnCommTypeBlanck = 0
        nrnCommTypeSingleEnded = 1
        nrnCommTypeSpecialPurpose = 2
        nrnCommTypeDifferential = 5
    End Enum

    ''' <summary>
    ''' This enum is based on Integer while most of its neighbours are Short, so under Option
    ''' Strict, storing a member in a Short needs an explicit narrowing conversion.
    ''' </summary>
    Public Enum ConstDynamicNvSupport As Integer
        lnsDynamicNvSupportInvalid = -1
        lnsDynamicNvNotSupported = 0
        lnsDynamicNvSupported = 1
    End Enum

    ''' <summary>
    ''' Apart from NoError at 0 and Invalid at -1, the codes run without gaps from 129 to 168, so v
    ''' - 129 is a code's position in that run; for example, 148 is nrnErrorLogDivideByZero at
    ''' position 19. The members at 149 and 150 lack the nrnErrorLog prefix, so a search by that
    ''' prefix misses them.
    ''' </summary>
    Public Enum ConstErrorLog As Short
        nrnErrorLogInvalid = -1
        nrnErrorLogNoError = 0
        nrnErrorLogBadEvent = 129
        nrnErrorLogNvLengthMismatch = 130
        nrnErrorLogNvMsgTooShort = 131
        nrnErrorLogEepromWriteFail = 132
        nrnErrorLogBadAddressType = 133
        nrnErrorLogPreemptionModeTimeout = 134
        nrnErrorLogAlreadyPreempted = 135
        nrnErrorLogSyncNvUpdateLost = 136
        nrnErrorLogInvalidRespAlloc = 137
        nrnErrorLogInvalidDomain = 138
        nrnErrorLogReadPastEndOfMsg = 139
        nrnErrorLogWritePastEndOfMsg = 140
        nrnErrorLogInvalidAddrTableIndex = 141
        nrnErrorLogIncompleteMsg = 142
        nrnErrorLogNvUpdateOnOutputNv = 143
        nrnErrorLogNoMsgAvail = 144
        nrnErrorLogIllegalSend = 145
        nrnErrorLogUnknownPDU = 146
        nrnErrorLogInvalidNvIndex = 147
        nrnErrorLogDivideByZero = 148
        nrnInvalidApplError = 149
        nrnMemoryAllocFailure = 150
        nrnErrorLogWritePastEndOfNetBuffer = 151
        nrnErrorLogApplCsError = 152
        nrnErrorLogCnfgCsError = 153
        nrnErrorLogInvalidXcvrRegAddr = 154
        nrnErrorLogXcvrRegTimeout = 155
        nrnErrorLogWritePastEndOfApplBuffer = 156
        nrnErrorLogIoReady = 157
        nrnErrorLogSelfTestFailed = 158
        nrnErrorLogSubnetRouter = 159
        nrnErrorLogAuthenticationMismatch = 160
        nrnErrorLogSelfInstSemaphoreSet = 161
        nrnErrorLogReadWriteSemaphoreSet = 162
        nrnErrorLogApplSignatureBad = 163
        nrnErrorLogRouterFirmwareVersionMismatch = 164
        nrnErrorLogUnknownError = 165
        nrnErrorLogEepromRecoveryOccurred = 166
        nrnErrorLogTriacModeNotSupported = 167
        nrnErrorLogSystemImageChecksumError = 168
    End Enum

    Public Enum ConstHostSelect As Integer
        lnsHostSelectInvalid = -1
        lnsHostSelectNo = 0
        lnsHostSelectYes = 1
    End Enum

    ''' <summary>
    ''' The named frequency doubles at each step from 625k at 1 to 40M at 7, so value n pairs with
    ''' 625k times 2 to the (n - 1): value 4 gives 625k x 8 = 5M. Zero is NotUsed, not the lowest
    ''' clock.
    ''' </summary>
    Public Enum ConstInputClock As Short
        nrnInputClockInvalid = -1
        nrnInputClockNotUsed = 0
        nrnInputClock625k = 1
        nrnInputClock1250k = 2
        nrnInputClock2500k = 3
        nrnInputClock5M = 4
        nrnInputClock10M = 5
        nrnInputClock20M = 6
        nrnInputClock40M = 7
    End Enum

    ''' <summary>
    ''' Each step n from 1 to 7 pairs with a name of 2n seconds, for example 5 with 10sec. Zero is
    ''' the Forever case, so a zero must not be read as a zero-length timeout.
    ''' </summary>
    Public Enum ConstPreemptionTimeOut As Integer
        nrnPreemptionTimeOutInvalid = -1
        nrnPreemptionTimeOutForever = 0
        nrnPreemptionTimeOut2sec = 1
        nrnPreemptionTimeOut4sec = 2
        nrnPreemptionTimeOut6sec = 3
        nrnPreemptionTimeOut8sec = 4
        nrnPreemptionTimeOut10sec = 5
        nrnPreemptionTimeOut12sec = 6
        nrnPreemptionTimeOut14sec = 7
    End Enum

    ''' <summary>
    ''' Only 0, 8 and 9 are members; any other format value converted to this enum keeps its number
    ''' but has no name.
    ''' </summary>
    Public Enum ConstProgramIdFormat As Short
        lnsFormatInvalid = -1
        lnsFormatDevelopmentProgramId = 0
        lnsFormatApprovedProgramId = 8
        lnsFormatPrototypeProgramId = 9
    End Enum

    ''' <summary>
    ''' The same causes appear in LnsConstResetCauses under different numbers (hardware is 2 here
    ''' and 257 there), so a cast between the two enums gives the wrong member or none, and they
    ''' must be mapped case by case. This enum is based on Integer, and its Invalid member is 255.
    ''' </summary>
    Public Enum ConstResetCause As Integer
        nrnResetCauseNone = 0
        nrnResetCausePowerUp = 1
        nrnResetCauseHardware = 2
        nrnResetCauseWatchDog = 12
        nrnResetCauseSoftware = 20
        nrnResetCauseInvalid = 255
    End Enum

    Public Enum ConstTypeInherits As Short
        lnsTypeInheritsInvalid = -1
        lnsTypeInheritsNo = 0
        lnsTypeInheritsYes = 1
    End Enum

    ''' <summary>
    ''' From 1 to 12 the members come in pairs: a numeric form at an odd value followed by its Str
    ''' form at the next even value (Short 1, ShortStr 2 through Float 11, FloatStr 12).
    ''' BinaryHexStr at 0 and Binary at 13 sit outside this pairing.
    ''' </summary>
    Public Enum LnsConstAlarmFormats As Short
        lnsAlarmFormatInvalid = -1
        lnsAlarmFormatBinaryHexStr = 0
        lnsAlarmFormatShort = 1
        lnsAlarmFormatShortStr = 2
        lnsAlarmFormatUshort = 3
        lnsAlarmFormatUShortStr = 4
        lnsAlarmFormatLong = 5
        lnsAlarmFormatLongStr = 6
        lnsAlarmFormatUlong = 7
        lnsAlarmFormatULongStr = 8
        lnsAlarmFormatS32 = 9
        lnsAlarmFormatS32Str = 10
        lnsAlarmFormatFloat = 11
        lnsAlarmFormatFloatStr = 12
        lnsAlarmFormatBinary = 13
    End Enum

    ''' <summary>
    ''' The limit codes come in four adjacent pairs of 1 and 2 variants: LowLimitClear 5 and 6,
    ''' HighLimitClear 7 and 8, LowLimitAlarm 9 and 10, HighLimitAlarm 11 and 12. Null at 255 is a
    ''' separate value from Invalid at -1, so code that treats either as absent must check both.
    ''' </summary>
    Public Enum LnsConstAlarmTypes As Short
        lnsAlarmTypeInvalid = -1
        lnsAlarmTypeNoCondition = 0
        lnsAlarmTypeAlarmCondition = 1
        lnsAlarmTypeTotalServiceAlarm1 = 2
        lnsAlarmTypeTotalServiceAlarm2 = 3
        lnsAlarmTypeTotalServiceAlarm3 = 4
        lnsAlarmTypeLowLimitClear1 = 5
        lnsAlarmTypeLowLimitClear2 = 6
        lnsAlarmTypeHighLimitClear1 = 7
        lnsAlarmTypeHighLimitClear2 = 8
        lnsAlarmTypeLowLimitAlarm1 = 9
        lnsAlarmTypeLowLimitAlarm2 = 10
        lnsAlarmTypeHighLimitAlarm1 = 11
        lnsAlarmTypeHighLimitAlarm2 = 12
        lnsAlarmTypeNull = 255
    End Enum

    ''' <summary>
    ''' Many singular and plural ids sit side by side with the singular first (Network 1, Networks
    ''' 2), but some have no partner, for example RouterSide 11, Connections 18 and the run from
    ''' Error 44 to DataValue 49. Values 60 to 68 are unused, so the ids are not contiguous.
    ''' </summary>
    Public Enum LnsConstClassIds As Short
        lnsClassIdInvalid = -1
        lnsClassIdObjectServer = 0
        lnsClassIdNetwork = 1
        lnsClassIdNetworks = 2
        lnsClassIdSystem = 3
        lnsClassIdSystems = 4
        lnsClassIdSubsystem = 5
        lnsClassIdSubsystems = 6
        lnsClassIdAppDevice = 7
        lnsClassIdAppDevices = 8
        lnsClassIdRouter = 9
        lnsClassIdRouters = 10
        lnsClassIdRouterSide = 11
        lnsClassIdChannel = 12
        lnsClassIdChannels = 13
        lnsClassIdNetworkInterface = 14
        lnsClassIdNetworkInterfaces = 15
        lnsClassIdSubnet = 16
        lnsClassIdSubnets = 17
        lnsClassIdConnections = 18
        lnsClassIdInterface = 19
        lnsClassIdInterfaces = 20
        lnsClassIdTemplateLibrary = 21
        lnsClassIdNetworkVariable = 22
        lnsClassIdNetworkVariables = 23
        lnsClassIdMessageTag = 24
        lnsClassIdMessageTags = 25
        lnsClassIdConfigProp = 26
        lnsClassIdConfigProps = 27
        lnsClassIdLonMarkObject = 28
        lnsClassIdLonMarkObjects = 29
        lnsClassIdComponentApp = 30
        lnsClassIdComponentApps = 31
        lnsClassIdHardwareTemplate = 32
        lnsClassIdHardwareTemplates = 33
        lnsClassIdBuildTemplate = 34
        lnsClassIdBuildTemplates = 35
        lnsClassIdDeviceTemplate = 36
        lnsClassIdDeviceTemplates = 37
        lnsClassIdProgramTemplate = 38
        lnsClassIdProgramTemplates = 39
        lnsClassIdNetworkServiceDevice = 40
        lnsClassIdNetworkServiceDevices = 41
        lnsClassIdConnectDescTemplate = 42
        lnsClassIdConnectDescTemplates = 43
        lnsClassIdError = 44
        lnsClassIdLonMarkAlarm = 45
        lnsClassIdObjectStatus = 46
        lnsClassIdNetworkVariableField = 47
        lnsClassIdDetailInfo = 48
        lnsClassIdDataValue = 49
        lnsClassIdExtension = 50
        lnsClassIdExtensions = 51
        lnsClassIdRecoveryStatus = 52
        lnsClassIdCreditInfo = 53
        lnsClassIdAccount = 54
        lnsClassIdAccounts = 55
        lnsClassIdBufferConfiguration = 56
        lnsClassIdFileTransfer = 57
        lnsClassIdAlias = 58
        lnsClassIdAliases = 59
        lnsClassIdPingIntervals = 69
        lnsClassIdApplication = 70
        lnsClassIdTestInfo = 71
        lnsClassIdDataPoint = 72
        lnsClassIdFormatSpec = 73
        lnsClassIdMonitorSet = 74
        lnsClassIdMonitorSets = 75
        lnsClassIdMsgMonitorOptions = 76
        lnsClassIdMsgMonitorPoint = 77
        lnsClassIdMsgMonitorPoints = 78
        lnsClassIdNvMonitorOptions = 79
        lnsClassIdNvMonitorPoint = 80
        lnsClassIdNvMonitorPoints = 81
        lnsClassIdSourceAddress = 82
        lnsClassIdLdrfLanguage = 83
        lnsClassIdLdrfLanguages = 84
        lnsClassIdServiceStatus = 85
        lnsClassIdUpgradeStatus = 86
        lnsClassIdUpgradeInfo = 87
        lnsClassIdUpgradeInfos = 88
        lnsClassIdDatabaseValidationReport = 89
        lnsClassIdDatabaseValidationErrorSummary = 90
        lnsClassIdDatabaseValidationErrorSummaries = 91
        lnsClassIdDatabaseValidationErrorInstance = 92
        lnsClassIdNetworkResources = 93
        lnsClassIdTypeSpec = 94
        lnsClassIdFormatLocale = 95
        lnsClassIdFormatLocales = 96
    End Enum

    Public Enum LnsConstCommissionStatus As Short
        lnsCommissionUpdatesInvalid = -1
        lnsCommissionUpdatesCurrent = 0
        lnsCommissionUpdatesPending = 1
        lnsCommissionUpdatesFailed = 2
    End Enum

    ''' <summary>
    ''' Both Error (-2) and Invalid (-1) are negative, so a single test of value &lt; 0 covers both,
    ''' while Unknown at 0 is an ordinary member.
    ''' </summary>
    Public Enum LnsConstConfigPropertyValueMgmtStatus As Short
        lnsConfigPropertyValueMgmtStatusError = -2
        lnsConfigPropertyValueMgmtStatusInvalid = -1
        lnsConfigPropertyValueMgmtStatusUnknown = 0
        lnsConfigPropertyValueMgmtStatusPendingUpdate = 1
        lnsConfigPropertyValueMgmtStatusNormal = 2
    End Enum

    ''' <summary>
    ''' Zero is the member for a node that has been configured and 1 the one for a node that never
    ''' has been, so a zero-initialised field of this type reads as configured.
    ''' </summary>
    Public Enum LnsConstConfigurationState As Short
        lnsConfigurationError = -2
        lnsConfigurationInvalid = -1
        lnsConfigurationNodeHasBeenConfigured = 0
        lnsConfigurationNodeHasNeverBeenConfigured = 1
    End Enum

    Public Enum LnsConstConnAliasOptions As Short
        lnsAliasInvalid = -1
        lnsAliasForSelectorConflicts = 0
        lnsAliasForUnicast = 1
    End Enum

    Public Enum LnsConstConnBroadcastOptions As Short
        lnsBroadcastInvalid = -1
        lnsBroadcastNever = 0
        lnsBroadcastGroup = 1
        lnsBroadcastAlways = 2
    End Enum

    ''' <summary>
    ''' Apart from None and Invalid, each member is a distinct power of two from 1 to 256, so
    ''' options combine with Or: ServiceType Or Priority Or RetryCount is 11. Invalid is -1 with
    ''' every bit set, so x And lnsConnPropsAuth is also nonzero for Invalid; check for Invalid
    ''' before testing bits.
    ''' </summary>
    Public Enum LnsConstConnPropOptions As Short
        lnsConnPropsInvalid = -1
        lnsConnPropsNone = 0
        lnsConnPropsServiceType = 1
        lnsConnPropsPriority = 2
        lnsConnPropsAuth = 4
        lnsConnPropsRetryCount = 8
        lnsConnPropsRepeatCount = 16
        lnsConnPropsRepeatTimer = 32
        lnsConnPropsReceiveTimer = 64
        lnsConnPropsTransmitTimer = 128
        lnsConnPropsSuppressSourceAddr = 256
    End Enum

    ''' <summary>
    ''' Invalid and NotSet share the value -1, so they compare equal, a Select Case cannot tell them
    ''' apart, and converting -1 to a name may give either one.
    ''' </summary>
    Public Enum LnsConstConnectionUpdateTypes As Short
        lnsConnectionUpdateTypeInvalid = -1
        lnsConnectionUpdateTypeNotSet = -1
        lnsConnectionUpdateTypeOffline = 0
        lnsConnectionUpdateTypeOnline = 1
    End Enum

    ''' <summary>
    ''' The flags are powers of two from 1 to 32 with no member at 0, so an empty set is the plain
    ''' value 0. Invalid And any flag is nonzero; for example, lnsCpFlagsInvalid And
    ''' lnsCpFlagsConstant is 4.
    ''' </summary>
    Public Enum LnsConstCpFlags As Short
        lnsCpFlagsInvalid = -1
        lnsCpFlagsDisabled = 1
        lnsCpFlagsOffline = 2
        lnsCpFlagsConstant = 4
        lnsCpFlagsReset = 8
        lnsCpFlagsManufactureOnly = 16
        lnsCpFlagsDeviceSpecific = 32
    End Enum

    ''' <summary>
    ''' Here -1 is a named case, NotACp, rather than an Invalid member, and this enum is based on
    ''' Integer.
    ''' </summary>
    Public Enum LnsConstDataSourceOptions As Integer
        lnsDataSourceOptionsNotACp = -1
        lnsDataSourceOptionsNormal = 0
        lnsDataSourceOptionsFromDevice = 1
        lnsDataSourceOptionsDatabaseOnly = 2
        lnsDataSourceOptionsTypeDefaultValue = 3
    End Enum

    ''' <summary>
    ''' The codes fall in two runs, 0 to 13 and 128 to 132, and every name in the second run
    ''' contains Nss; a test of value &gt;= 128 separates the two.
    ''' </summary>
    Public Enum LnsConstDbValidationErrorType As Short
        lnsDatabaseValidationErrorInvalid = -1
        lnsDatabaseValidationErrorOrphanDevice = 0
        lnsDatabaseValidationErrorOrphanObject = 1
        lnsDatabaseValidationErrorDuplicateDynamicNv = 2
        lnsDatabaseValidationErrorMissingNV = 3
        lnsDatabaseValidationErrorMissingLMO = 4
        lnsDatabaseValidationErrorMissingCP = 5
        lnsDatabaseValidationErrorMissingMT = 6
        lnsDatabaseValidationErrorBadDbRecord = 7
        lnsDatabaseValidationErrorBadLink = 8
        lnsDatabaseValidationErrorBadSystemPointer = 9
        lnsDatabaseValidationErrorBadBaseObjectData = 10
        lnsDatabaseValidationErrorBadObjectData = 11
        lnsDatabaseValidationErrorDuplicateDynamicMT = 12
        lnsDatabaseValidationErrorDuplicateDynamicLMO = 13
        lnsDatabaseValidationErrorNssRecordIntegrity = 128
        lnsDatabaseValidationErrorNssUniqueKeyIntegrity = 129
        lnsDatabaseValidationErrorNssNonUniqueKeyIntegrity = 130
        lnsDatabaseValidationErrorNssSetIntegrity = 131
        lnsDatabaseValidationErrorNssLinkIntegrity = 132
    End Enum

    Public Enum LnsConstDbValidationRepairLevel As Short
        lnsDbValidationInvalid = -1
        lnsDbValidationNotRepaired = 0
        lnsDbValidationObjectDeleted = 1
        lnsDbValidationObjectSetToDefaults = 2
        lnsDbValidationObjectFullyRepaired = 3
    End Enum

    Public Enum LnsConstDeviceAttachmentStatus As Short
        lnsDeviceInvalid = -1
        lnsDeviceAttached = 0
        lnsDeviceInImproperState = 1
        lnsDeviceNotAttached = 2
    End Enum

    ''' <summary>
    ''' The states are sparse (2, 3, 4, 6, 12, 140) with no member at 0, so a zero-initialised field
    ''' of this type holds no named state.
    ''' </summary>
    Public Enum LnsConstDeviceStates As Short
        lnsStateError = -2
        lnsStateInvalid = -1
        lnsStateUncnfg = 2
        lnsStateNoApplUncnfg = 3
        lnsStateCnfgOnline = 4
        lnsStateCnfgOffline = 6
        lnsStateSoftOffline = 12
        lnsStateCnfgBypass = 140
    End Enum

    ''' <summary>
    ''' The non-zero members are powers of two, so they combine with Or: NoChannelValidation Or
    ''' NoProgramIdValidation is 5, and Normal at 0 is the empty combination.
    ''' </summary>
    Public Enum LnsConstDeviceValidation As Short
        lnsDeviceValidationInvalid = -1
        lnsDeviceValidationNormal = 0
        lnsDeviceValidationNoChannelValidation = 1
        lnsDeviceValidationNoProgramInterfaceValidation = 2
        lnsDeviceValidationNoProgramIdValidation = 4
    End Enum

    Public Enum LnsConstInstallOptions As Short
        lnsInstallOptionInvalid = -1
        lnsUnknownMediaType = 0
        lnsSharedMedia = 2
        lnsPrivateMedia = 4
    End Enum

    ''' <summary>
    ''' Only 127 and 255 are named, so any other priority is a plain number with no member.
    ''' </summary>
    Public Enum LnsConstLNSNodePriority As Short
        lnsLNSNodePriorityInvalid = -1
        lnsLNSNodePriorityMax = 127
        lnsLNSNodePriorityAny = 255
    End Enum

    Public Enum LnsConstMgmtModes As Short
        lnsMgmtModeInvalid = -1
        lnsMgmtModePropagateConfigUpdates = 0
        lnsMgmtModeDeferConfigUpdates = 1
    End Enum

    ''' <summary>
    ''' The model codes fall in three bands, 0 to 2, 8 to 16 and 128 to 130, the last band named
    ''' NonNeuron. The 3120 variants are not ordered by suffix: E5 is 13 and E4 is 14.
    ''' </summary>
    Public Enum LnsConstNeuronModels As Short
        lnsNeuronModelInvalid = -1
        lnsNeuronModel3150 = 0
        lnsNeuronModelPL3150 = 1
        lnsNeuronModelCY3250 = 2
        lnsNeuronModel3120 = 8
        lnsNeuronModel3120E1 = 9
        lnsNeuronModel3120E2 = 10
        lnsNeuronModel3120E3 = 11
        lnsNeuronModel3120A20 = 12
        lnsNeuronModel3120E5 = 13
        lnsNeuronModel3120E4 = 14
        lnsNeuronModelPL3120E4 = 15
        lnsNeuronModelCY7C53120 = 16
        lnsNonNeuronModelGeneric = 128
        lnsNonNeuronModelPentagon = 129
        lnsNonNeuronModelMIPS = 130
    End Enum

    Public Enum LnsConstNvChangeableTypeSupport As Short
        lnsNvChangeableTypeInvalid = -1
        lnsNvChangeableTypeNone = 0
        lnsNvChangeableTypeSdOnly = 1
        lnsNvChangeableTypeSCPT = 2
    End Enum

    Public Enum LnsConstNvDirections As Short
        lnsNvDirectionInvalid = -1
        lnsNvDirectionInput = 0
        lnsNvDirectionOutput = 1
    End Enum

    ''' <summary>
    ''' Every member except Invalid is 0, so the classes cannot be told apart by value: Mobile
    ''' compares equal to Permanent, and a name lookup on 0 may return any of the five.
    ''' </summary>
    Public Enum LnsConstPingClass As Short
        lnsPingClassInvalid = -1
        lnsPingClassDefault = 0
        lnsPingClassMobile = 0
        lnsPingClassTemporary = 0
        lnsPingClassStationary = 0
        lnsPingClassPermanent = 0
    End Enum

    Public Enum LnsConstProgramTypes As Short
        lnsProgramTypeInvalid = -1
        lnsProgramTypeSource = 0
        lnsProgramTypeXif = 1
        lnsProgramTypeFromDevice = 2
    End Enum

    ''' <summary>
    ''' The causes other than None run from 256 to 259, beyond the range of a Byte, so they cannot
    ''' be stored in a Byte field without loss.
    ''' </summary>
    Public Enum LnsConstResetCauses As Short
        lnsResetInvalid = -1
        lnsResetNone = 0
        lnsResetPowerup = 256
        lnsResetHardware = 257
        lnsResetWdt = 258
        lnsResetSoftware = 259
    End Enum

    ''' <summary>
    ''' Unknown shares -1 with Invalid, and AutoDetermination is -2; the scopes from 0 to 6 are
    ''' contiguous, so a range check of 0 to 6 accepts exactly the non-negative members.
    ''' </summary>
    Public Enum LnsConstResourceScope As Short
        lnsResourceScopeInvalid = -1
        lnsResourceScopeStandard = 0
        lnsResourceScopeClass = 1
        lnsResourceScopeSubclass = 2
        lnsResourceScopeMfg = 3
        lnsResourceScopeMfgClass = 4
        lnsResourceScopeMfgSubClass = 5
        lnsResourceScopeMfgModel = 6
        lnsResourceScopeUnknown = -1
        lnsResourceScopeAutoDetermination = -2
    End Enum

    Public Enum LnsConstRouterClasses As Short
        lnsRouterClassInvalid = -1
        lnsConfiguredRouter = 0
        lnsLearningRouter = 1
        lnsRepeater = 2
        lnsBridge = 3
        lnsPermanentRepeater = 4
        lnsPermanentBridge = 5
    End Enum

    Public Enum LnsConstSelfDocConsistency As Short
        lnsSelfDocConsistencyInvalid = -1
        lnsSelfDocConsistencyIdenticalOnAllDevices = 0
        lnsSelfDocConsistencyStringsMayDifferByDevice = 1
        lnsSelfDocConsistencyStringsAndFormatMayDifferByDevice = 2
    End Enum

    Public Enum LnsConstServiceTypes As Short
        lnsSvcInvalid = -1
        lnsSvcAckd = 0
        lnsSvcUnackdRpt = 1
        lnsSvcUnackd = 2
        lnsSvcRequest = 3
    End Enum

    Public Enum LnsConstTestResultAuxData As Short
        lnsTestResultAuxDataInvalid = -1
        lnsNoAuxData = 0
        lnsNeuronIdData = 1
        lnsDomainIdData = 2
        lnsSubnetNodeData = 3
        lnsProgramIdData = 4
    End Enum

    ''' <summary>
    ''' The results run without gaps from Good at 0 to 18, so every value from 1 to 18 is a named
    ''' result other than Good, and any value above 18 matches no member.
    ''' </summary>
    Public Enum LnsConstTestResults As Short
        lnsTestResultInvalid = -1
        lnsTestResultGood = 0
        lnsTestResultComm = 1
        lnsTestResultCommNeuronId = 2
        lnsTestResultCommNeuronIdVerified = 3
        lnsTestResultCommSnode = 4
        lnsTestResultSnodeVerified = 5
        lnsTestResultDuplicateSnode = 6
        lnsTestResultMismatchDomain = 7
        lnsTestResultMismatchNeuronId = 8
        lnsTestResultMismatchSnode = 9
        lnsTestResultNoNeuronId = 10
        lnsTestResultMismatchProgramId = 11
        lnsTestResultCommSnodeNotVerified = 12
        lnsTestResultAuthEnabled = 13
        lnsTestResultAuthDisabled = 14
        lnsTestResultKeyMismatch = 15
        lnsTestResultInterfaceFailure = 16
        lnsTestResultInterfaceNotOnline = 17
        lnsTestResultInterfaceConfigError = 18
    End Enum

    ''' <summary>
    ''' The named durations alternate factors of 1.5 and 4/3: an even value 2k pairs with 16 times 2
    ''' to the k, and an odd value 2k + 1 with 24 times 2 to the k. For example, 9 gives 24 x 16 =
    ''' 384, lnsTimer_0384, and 14 gives 16 x 128 = 2048.
    ''' </summary>
    Public Enum LnsConstTimer As Short
        lnsTimerInvalid = -1
        lnsTimer_0016 = 0
        lnsTimer_0024 = 1
        lnsTimer_0032 = 2
        lnsTimer_0048 = 3
        lnsTimer_0064 = 4
        lnsTimer_0096 = 5
        lnsTimer_0128 = 6
        lnsTimer_0192 = 7
        lnsTimer_0256 = 8
        lnsTimer_0384 = 9
        lnsTimer_0512 = 10
        lnsTimer_0768 = 11
        lnsTimer_1024 = 12
        lnsTimer_1536 = 13
        lnsTimer_2048 = 14
        lnsTimer_3072 = 15
    End Enum

End Namespace
