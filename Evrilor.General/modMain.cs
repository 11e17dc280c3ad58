namespace Evrilor.General;

/// <summary>
/// Holds the process-wide list of accepted LCIDs that Languages.LoadLanguage checks each file
/// against.
/// </summary>
static class modMain
{

	/// <summary>
	/// Stays null until InitializeLCIDlist runs. The Languages constructor runs it, so no lookup
	/// happens before a Languages exists.
	/// </summary>
	public static General.Strings gclsLCIDlist;
	/// <summary>
	/// Every key is this prefix followed by the decimal LCID. Changing it here changes the keys
	/// that LoadLanguage looks up, so both sides must stay in step.
	/// </summary>
	public const string gconLCIDlistPrefix = "LCID#";

	//'Initialize LCID list
	public static void InitializeLCIDlist()
	{

		// A fresh list is built on every call, so repeated construction of Languages does not add
		// duplicate keys. The Strings collection rejects duplicates.
		gclsLCIDlist = new General.Strings();

		// The entries below must have unique LCIDs. A repeated one makes AddItem throw
		// ArgumentException and aborts the Languages constructor.
		var com_lcid = gclsLCIDlist;

		//Languages list from PSDK V1.3:

		//'Afrikaans - South Africa
		com_lcid.AddItem($"{gconLCIDlistPrefix}1078", "Afrikaans - South Africa");

		//'Albanian - Albania
		com_lcid.AddItem($"{gconLCIDlistPrefix}1052", "Albanian - Albania");

		//'Amharic - Ethiopia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1118", "Amharic - Ethiopia");

		//'Arabic - Saudi Arabia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1025", "Arabic - Saudi Arabia");

		//'Arabic - Algeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}5121", "Arabic - Algeria");

		//'Arabic - Bahrain
		com_lcid.AddItem($"{gconLCIDlistPrefix}15361", "Arabic - Bahrain");

		//'Arabic - Egypt
		com_lcid.AddItem($"{gconLCIDlistPrefix}3073", "Arabic - Egypt");

		//'Arabic - Iraq
		com_lcid.AddItem($"{gconLCIDlistPrefix}2049", "Arabic - Iraq");

		//'Arabic - Jordan
		com_lcid.AddItem($"{gconLCIDlistPrefix}11265", "Arabic - Jordan");

		//'Arabic - Kuwait
		com_lcid.AddItem($"{gconLCIDlistPrefix}13313", "Arabic - Kuwait");

		//'Arabic - Lebanon
		com_lcid.AddItem($"{gconLCIDlistPrefix}12289", "Arabic - Lebanon");

		//'Arabic - Libya
		com_lcid.AddItem($"{gconLCIDlistPrefix}4097", "Arabic - Libya");

		//'Arabic - Morocco
		com_lcid.AddItem($"{gconLCIDlistPrefix}6145", "Arabic - Morocco");

		//'Arabic - Oman
		com_lcid.AddItem($"{gconLCIDlistPrefix}8193", "Arabic - Oman");

		//'Arabic - Qatar
		com_lcid.AddItem($"{gconLCIDlistPrefix}16385", "Arabic - Qatar");

		//'Arabic - Syria
		com_lcid.AddItem($"{gconLCIDlistPrefix}10241", "Arabic - Syria");

		//'Arabic - Tunisia
		com_lcid.AddItem($"{gconLCIDlistPrefix}7169", "Arabic - Tunisia");

		//'Arabic - United Arab Emirates
		com_lcid.AddItem($"{gconLCIDlistPrefix}14337", "Arabic - U.A.E.");

		//'Arabic - Yemen
		com_lcid.AddItem($"{gconLCIDlistPrefix}9217", "Arabic - Yemen");

		//'Armenian - Armenia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1067", "Armenian - Armenia");

		//'Assamese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1101", "Assamese");

		//'Azeri (Cyrillic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2092", "Azeri (Cyrillic)");

		//'Azeri (Latin)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1068", "Azeri (Latin)");

		//'Basque
		com_lcid.AddItem($"{gconLCIDlistPrefix}1069", "Basque");

		//'Belarusian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1059", "Belarusian");

		//'Bengali (India)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1093", "Bengali (India)");

		//'Bengali (Bangladesh)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2117", "Bengali (Bangladesh)");

		//'Bosnian (Bosnia/Herzegovina)
		com_lcid.AddItem($"{gconLCIDlistPrefix}5146", "Bosnian (Bosnia/Herzegovina)");

		//'Bugarian - Bulgaria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1026", "Bulgarian");

		//'Burmese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1109", "Burmese");

		//'Catalan
		com_lcid.AddItem($"{gconLCIDlistPrefix}1027", "Catalan");

		//'Cherokee - United States
		com_lcid.AddItem($"{gconLCIDlistPrefix}1116", "Cherokee - United States");

		//'Chinese - People's Republic of China
		com_lcid.AddItem($"{gconLCIDlistPrefix}2052", "Chinese - People's Republic of China");

		//'Chinese - Singapore
		com_lcid.AddItem($"{gconLCIDlistPrefix}4100", "Chinese - Singapore");

		//'Chinese - Taiwan
		com_lcid.AddItem($"{gconLCIDlistPrefix}1028", "Chinese - Taiwan");

		//'Chinese - Hong Kong SAR
		com_lcid.AddItem($"{gconLCIDlistPrefix}3076", "Chinese - Hong Kong SAR");

		//'Chinese - Macao SAR
		com_lcid.AddItem($"{gconLCIDlistPrefix}5124", "Chinese - Macao SAR");

		//'Croatian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1050", "Croatian");

		//'Croatian (Bosnia/Herzegovina)
		com_lcid.AddItem($"{gconLCIDlistPrefix}4122", "Croatian (Bosnia/Herzegovina)");

		//'Czech
		com_lcid.AddItem($"{gconLCIDlistPrefix}1029", "Czech");

		//'Danish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1030", "Danish");

		//'Divehi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1125", "Divehi");

		//'Dutch - Netherlands
		com_lcid.AddItem($"{gconLCIDlistPrefix}1043", "Dutch - Netherlands");

		//'Dutch - Belgium
		com_lcid.AddItem($"{gconLCIDlistPrefix}2067", "Dutch - Belgium");

		//'Edo
		com_lcid.AddItem($"{gconLCIDlistPrefix}1126", "Edo");

		//'English - United States
		com_lcid.AddItem($"{gconLCIDlistPrefix}1033", "English - United States");

		//'English - United Kingdom
		com_lcid.AddItem($"{gconLCIDlistPrefix}2057", "English - United Kingdom");

		//'English - Australia
		com_lcid.AddItem($"{gconLCIDlistPrefix}3081", "English - Australia");

		//'English - Belize
		com_lcid.AddItem($"{gconLCIDlistPrefix}10249", "English - Belize");

		//'English - Canada
		com_lcid.AddItem($"{gconLCIDlistPrefix}4105", "English - Canada");

		//'English - Caribbean
		com_lcid.AddItem($"{gconLCIDlistPrefix}9225", "English - Caribbean");

		//'English - Hong Kong SAR
		com_lcid.AddItem($"{gconLCIDlistPrefix}15369", "English - Hong Kong SAR");

		//'English - India
		com_lcid.AddItem($"{gconLCIDlistPrefix}16393", "English - India");

		//'English - Indonesia
		com_lcid.AddItem($"{gconLCIDlistPrefix}14345", "English - Indonesia");

		//'English - Ireland
		com_lcid.AddItem($"{gconLCIDlistPrefix}6153", "English - Ireland");

		//'English - Jamaica
		com_lcid.AddItem($"{gconLCIDlistPrefix}8201", "English - Jamaica");

		//'English - Malaysia
		com_lcid.AddItem($"{gconLCIDlistPrefix}17417", "English - Malaysia");

		//'English - New Zealand
		com_lcid.AddItem($"{gconLCIDlistPrefix}5129", "English - New Zealand");

		//'English - Philippines
		com_lcid.AddItem($"{gconLCIDlistPrefix}13321", "English - Philippines");

		//'English - Singapore
		com_lcid.AddItem($"{gconLCIDlistPrefix}18441", "English - Singapore");

		//'English - South Africa
		com_lcid.AddItem($"{gconLCIDlistPrefix}7177", "English - South Africa");

		//'English - Trinidad
		com_lcid.AddItem($"{gconLCIDlistPrefix}11273", "English - Trinidad");

		//'English - Zimbabwe
		com_lcid.AddItem($"{gconLCIDlistPrefix}12297", "English - Zimbabwe");

		//'Estonian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1061", "Estonian");

		//'Faroese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1080", "Faroese");

		//'Farsi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1065", "Farsi");

		//'Filipino
		com_lcid.AddItem($"{gconLCIDlistPrefix}1124", "Filipino");

		//'Finnish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1035", "Finnish");

		//'French - France
		com_lcid.AddItem($"{gconLCIDlistPrefix}1036", "French - France");

		//'French - Belgium
		com_lcid.AddItem($"{gconLCIDlistPrefix}2060", "French - Belgium");

		//'French - Cameroon
		com_lcid.AddItem($"{gconLCIDlistPrefix}11276", "French - Cameroon");

		//'French - Canada
		com_lcid.AddItem($"{gconLCIDlistPrefix}3084", "French - Canada");

		//'French - Democratic Rep. of Congo
		com_lcid.AddItem($"{gconLCIDlistPrefix}9228", "French - Democratic Rep. of Congo");

		//'French - Cote d'Ivoire
		com_lcid.AddItem($"{gconLCIDlistPrefix}12300", "French - Cote d'Ivoire");

		//'French - Haiti
		com_lcid.AddItem($"{gconLCIDlistPrefix}15372", "French - Haiti");

		//'French - Luxembourg
		com_lcid.AddItem($"{gconLCIDlistPrefix}5132", "French - Luxembourg");

		//'French - Mali
		com_lcid.AddItem($"{gconLCIDlistPrefix}13324", "French - Mali");

		//'French - Monaco
		com_lcid.AddItem($"{gconLCIDlistPrefix}6156", "French - Monaco");

		//'French - Morocco
		com_lcid.AddItem($"{gconLCIDlistPrefix}14348", "French - Morocco");

		//'French - North Africa
		com_lcid.AddItem($"{gconLCIDlistPrefix}58380", "French - North Africa");

		//'French - Reunion
		com_lcid.AddItem($"{gconLCIDlistPrefix}8204", "French - Reunion");

		//'French - Senegal
		com_lcid.AddItem($"{gconLCIDlistPrefix}10252", "French - Senegal");

		//'French - Switzerland
		com_lcid.AddItem($"{gconLCIDlistPrefix}4108", "French - Switzerland");

		//'French - West Indies
		com_lcid.AddItem($"{gconLCIDlistPrefix}7180", "French - West Indies");

		//'Frisian - Netherlands
		com_lcid.AddItem($"{gconLCIDlistPrefix}1122", "Frisian - Netherlands");

		//'Fulfulde - Nigeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1127", "Fulfulde - Nigeria");

		//'FYRO Macedonian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1071", "FYRO Macedonian");

		//'Gaelic (Ireland)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2108", "Gaelic (Ireland)");

		//'Gaelic (Scotland)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1084", "Gaelic (Scotland)");

		//'Galician
		com_lcid.AddItem($"{gconLCIDlistPrefix}1110", "Galician");

		//'Georgian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1079", "Georgian");

		//'German - Germany
		com_lcid.AddItem($"{gconLCIDlistPrefix}1031", "German - Germany");

		//'German - Austria
		com_lcid.AddItem($"{gconLCIDlistPrefix}3079", "German - Austria");

		//'German - Liechtenstein
		com_lcid.AddItem($"{gconLCIDlistPrefix}5127", "German - Liechtenstein");

		//'German - Luxembourg
		com_lcid.AddItem($"{gconLCIDlistPrefix}4103", "German - Luxembourg");

		//'German - Switzerland
		com_lcid.AddItem($"{gconLCIDlistPrefix}2055", "German - Switzerland");

		//'Greek
		com_lcid.AddItem($"{gconLCIDlistPrefix}1032", "Greek");

		//'Guarani - Paraguay
		com_lcid.AddItem($"{gconLCIDlistPrefix}1140", "Guarani - Paraguay");

		//'Gujarati
		com_lcid.AddItem($"{gconLCIDlistPrefix}1095", "Gujarati");

		//'Hausa - Nigeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1128", "Hausa - Nigeria");

		//'Hawaiian - United States
		com_lcid.AddItem($"{gconLCIDlistPrefix}1141", "Hawaiian - United States");

		//'Hebrew
		com_lcid.AddItem($"{gconLCIDlistPrefix}1037", "Hebrew");

		//'Hindi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1081", "Hindi");

		//'Hungarian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1038", "Hungarian");

		//'Ibibio - Nigeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1129", "Ibibio - Nigeria");

		//'Icelandic
		com_lcid.AddItem($"{gconLCIDlistPrefix}1039", "Icelandic");

		//'Igbo - Nigeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1136", "Igbo - Nigeria");

		//'Indonesian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1057", "Indonesian");

		//'Inuktitut
		com_lcid.AddItem($"{gconLCIDlistPrefix}1117", "Inuktitut");

		//'Italian - Italy
		com_lcid.AddItem($"{gconLCIDlistPrefix}1040", "Italian - Italy");

		//'Italian - Switzerland
		com_lcid.AddItem($"{gconLCIDlistPrefix}2064", "Italian - Switzerland");

		//'Japanese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1041", "Japanese");

		//'Kannada
		com_lcid.AddItem($"{gconLCIDlistPrefix}1099", "Kannada");

		//'Kanuri - Nigeria
		com_lcid.AddItem($"{gconLCIDlistPrefix}1137", "Kanuri - Nigeria");

		//'Kashmiri
		com_lcid.AddItem($"{gconLCIDlistPrefix}2144", "Kashmiri");

		//'Kashmiri (Arabic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1120", "Kashmiri (Arabic)");

		//'Kazakh
		com_lcid.AddItem($"{gconLCIDlistPrefix}1087", "Kazakh");

		//'Khmer
		com_lcid.AddItem($"{gconLCIDlistPrefix}1107", "Khmer");

		//'Konkani
		com_lcid.AddItem($"{gconLCIDlistPrefix}1111", "Konkani");

		//'Korean
		com_lcid.AddItem($"{gconLCIDlistPrefix}1042", "Korean");

		//'Kyrgyz (Cyrillic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1088", "Kyrgyz (Cyrillic)");

		//'Lao
		com_lcid.AddItem($"{gconLCIDlistPrefix}1108", "Lao");

		//'Latin
		com_lcid.AddItem($"{gconLCIDlistPrefix}1142", "Latin");

		//'Latvian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1062", "Latvian");

		//'Lithuanian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1063", "Lithuanian");

		//'Malay - Malaysia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1086", "Malay - Malaysia");

		//'Malay - Brunei Darussalam
		com_lcid.AddItem($"{gconLCIDlistPrefix}2110", "Malay - Brunei Darussalam");

		//'Malayalam
		com_lcid.AddItem($"{gconLCIDlistPrefix}1100", "Malayalam");

		//'Maltese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1082", "Maltese");

		//'Manipuri
		com_lcid.AddItem($"{gconLCIDlistPrefix}1112", "Manipuri");

		//'Maori - New Zealand
		com_lcid.AddItem($"{gconLCIDlistPrefix}1153", "Maori - New Zealand");

		//'Marathi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1102", "Marathi");

		//'Mongolian (Cyrillic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1104", "Mongolian (Cyrillic)");

		//'Mongolian (Mongolian)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2128", "Mongolian (Mongolian)");

		//'Nepali
		com_lcid.AddItem($"{gconLCIDlistPrefix}1121", "Nepali");

		//'Nepali - India
		com_lcid.AddItem($"{gconLCIDlistPrefix}2145", "Nepali - India");

		//'Norwegian (Bokml)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1044", "Norwegian (Bokm†l)");

		//'Norwegian (Nynorsk)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2068", "Norwegian (Nynorsk)");

		//'Oriya
		com_lcid.AddItem($"{gconLCIDlistPrefix}1096", "Oriya");

		//'Oromo
		com_lcid.AddItem($"{gconLCIDlistPrefix}1138", "Oromo");

		//'Papiamentu
		com_lcid.AddItem($"{gconLCIDlistPrefix}1145", "Papiamentu");

		//'Pashto
		com_lcid.AddItem($"{gconLCIDlistPrefix}1123", "Pashto");

		//'Polish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1045", "Polish");

		//'Portuguese - Brazil
		com_lcid.AddItem($"{gconLCIDlistPrefix}1046", "Portuguese - Brazil");

		//'Portuguese - Portugal
		com_lcid.AddItem($"{gconLCIDlistPrefix}2070", "Portuguese - Portugal");

		//'Punjabi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1094", "Punjabi");

		//'Punjabi (Pakistan)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2118", "Punjabi (Pakistan)");

		//'Quecha - Bolivia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1131", "Quecha - Bolivia");

		//'Quecha - Ecuador
		com_lcid.AddItem($"{gconLCIDlistPrefix}2155", "Quecha - Ecuador");

		//'Quecha - Peru
		com_lcid.AddItem($"{gconLCIDlistPrefix}3179", "Quecha - Peru");

		//'Rhaeto-Romanic
		com_lcid.AddItem($"{gconLCIDlistPrefix}1047", "Rhaeto-Romanic");

		//'Romanian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1048", "Romanian");

		//'Romanian - Moldava
		com_lcid.AddItem($"{gconLCIDlistPrefix}2072", "Romanian - Moldava");

		//'Russian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1049", "Russian");

		//'Russian - Moldava
		com_lcid.AddItem($"{gconLCIDlistPrefix}2073", "Russian - Moldava");

		//'Sami (Lappish)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1083", "Sami (Lappish)");

		//'Sanskrit
		com_lcid.AddItem($"{gconLCIDlistPrefix}1103", "Sanskrit");

		//'Sepedi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1132", "Sepedi");

		//'Serbian (Cyrillic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}3098", "Serbian (Cyrillic)");

		//'Serbian (Latin)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2074", "Serbian (Latin)");

		//'Sindhi - India
		com_lcid.AddItem($"{gconLCIDlistPrefix}1113", "Sindhi - India");

		//'Sindhi - Pakistan
		com_lcid.AddItem($"{gconLCIDlistPrefix}2137", "Sindhi - Pakistan");

		//'Sinhalese - Sri Lanka
		com_lcid.AddItem($"{gconLCIDlistPrefix}1115", "Sinhalese - Sri Lanka");

		//'Slovak
		com_lcid.AddItem($"{gconLCIDlistPrefix}1051", "Slovak");

		//'Slovenian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1060", "Slovenian");

		//'Somali
		com_lcid.AddItem($"{gconLCIDlistPrefix}1143", "Somali");

		//'Sorbian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1070", "Sorbian");

		//'Spanish - Spain (Modern Sort)
		com_lcid.AddItem($"{gconLCIDlistPrefix}3082", "Spanish - Spain (Modern Sort)");

		//'Spanish - Spain (Traditional Sort)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1034", "Spanish - Spain (Traditional Sort)");

		//'Spanish - Argentina
		com_lcid.AddItem($"{gconLCIDlistPrefix}11274", "Spanish - Argentina");

		//'Spanish - Bolivia
		com_lcid.AddItem($"{gconLCIDlistPrefix}16394", "Spanish - Bolivia");

		//'Spanish - Chile
		com_lcid.AddItem($"{gconLCIDlistPrefix}13322", "Spanish - Chile");

		//'Spanish - Colombia
		com_lcid.AddItem($"{gconLCIDlistPrefix}9226", "Spanish - Colombia");

		//'Spanish - Costa Rica
		com_lcid.AddItem($"{gconLCIDlistPrefix}5130", "Spanish - Costa Rica");

		//'Spanish - Dominican Republic
		com_lcid.AddItem($"{gconLCIDlistPrefix}7178", "Spanish - Dominican Republic");

		//'Spanish - Ecuador
		com_lcid.AddItem($"{gconLCIDlistPrefix}12298", "Spanish - Ecuador");

		//'Spanish - El Salvador
		com_lcid.AddItem($"{gconLCIDlistPrefix}17418", "Spanish - El Salvador");

		//'Spanish - Guatemala
		com_lcid.AddItem($"{gconLCIDlistPrefix}4106", "Spanish - Guatemala");

		//'Spanish - Honduras
		com_lcid.AddItem($"{gconLCIDlistPrefix}18442", "Spanish - Honduras");

		//'Spanish - Latin America
		com_lcid.AddItem($"{gconLCIDlistPrefix}58378", "Spanish - Latin America");

		//'Spanish - Mexico
		com_lcid.AddItem($"{gconLCIDlistPrefix}2058", "Spanish - Mexico");

		//'Spanish - Nicaragua
		com_lcid.AddItem($"{gconLCIDlistPrefix}19466", "Spanish - Nicaragua");

		//'Spanish - Panama
		com_lcid.AddItem($"{gconLCIDlistPrefix}6154", "Spanish - Panama");

		//'Spanish - Paraguay
		com_lcid.AddItem($"{gconLCIDlistPrefix}15370", "Spanish - Paraguay");

		//'Spanish - Peru
		com_lcid.AddItem($"{gconLCIDlistPrefix}10250", "Spanish - Peru");

		//'Spanish - Puerto Rico
		com_lcid.AddItem($"{gconLCIDlistPrefix}20490", "Spanish - Puerto Rico");

		//'Spanish - United States
		com_lcid.AddItem($"{gconLCIDlistPrefix}21514", "Spanish - United States");

		//'Spanish - Uruguay
		com_lcid.AddItem($"{gconLCIDlistPrefix}14346", "Spanish - Uruguay");

		//'Spanish - Venezuela
		com_lcid.AddItem($"{gconLCIDlistPrefix}8202", "Spanish - Venezuela");

		//'Sutu
		com_lcid.AddItem($"{gconLCIDlistPrefix}1072", "Sutu");

		//'Swahili
		com_lcid.AddItem($"{gconLCIDlistPrefix}1089", "Swahili");

		//'Swedish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1053", "Swedish");

		//'Swedish - Finland
		com_lcid.AddItem($"{gconLCIDlistPrefix}2077", "Swedish - Finland");

		//'Syriac
		com_lcid.AddItem($"{gconLCIDlistPrefix}1114", "Syriac");

		//'Tajik
		com_lcid.AddItem($"{gconLCIDlistPrefix}1064", "Tajik");

		//'Tamazight (Arabic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1119", "Tamazight (Arabic)");

		//'Tamazight (Latin)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2143", "Tamazight (Latin)");

		//'Tamil
		com_lcid.AddItem($"{gconLCIDlistPrefix}1097", "Tamil");

		//'Tatar
		com_lcid.AddItem($"{gconLCIDlistPrefix}1092", "Tatar");

		//'Telugu
		com_lcid.AddItem($"{gconLCIDlistPrefix}1098", "Telugu");

		//'Thai
		com_lcid.AddItem($"{gconLCIDlistPrefix}1054", "Thai");

		//'Tibetan - Bhutan
		com_lcid.AddItem($"{gconLCIDlistPrefix}2129", "Tibetan - Bhutan");

		//'Tibetan - People's Republic of China
		com_lcid.AddItem($"{gconLCIDlistPrefix}1105", "Tibetan - People's Republic of China");

		//'Tigrigna - Eritrea
		com_lcid.AddItem($"{gconLCIDlistPrefix}2163", "Tigrigna - Eritrea");

		//'Tigrigna - Ethiopia
		com_lcid.AddItem($"{gconLCIDlistPrefix}1139", "Tigrigna - Ethiopia");

		//'Tsonga
		com_lcid.AddItem($"{gconLCIDlistPrefix}1073", "Tsonga");

		//'Tswana
		com_lcid.AddItem($"{gconLCIDlistPrefix}1074", "Tswana");

		//'Turkish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1055", "Turkish");

		//'Turkmen
		com_lcid.AddItem($"{gconLCIDlistPrefix}1090", "Turkmen");

		//'Uighur - China
		com_lcid.AddItem($"{gconLCIDlistPrefix}1152", "Uighur - China");

		//'Ukrainian
		com_lcid.AddItem($"{gconLCIDlistPrefix}1058", "Ukrainian");

		//'Urdu
		com_lcid.AddItem($"{gconLCIDlistPrefix}1056", "Urdu");

		//'Urdu - India
		com_lcid.AddItem($"{gconLCIDlistPrefix}2080", "Urdu - India");

		//'Uzbek (Cyrillic)
		com_lcid.AddItem($"{gconLCIDlistPrefix}2115", "Uzbek (Cyrillic)");

		//'Uzbek (Latin)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1091", "Uzbek (Latin)");

		//'Venda
		com_lcid.AddItem($"{gconLCIDlistPrefix}1075", "Venda");

		//'Vietnamese
		com_lcid.AddItem($"{gconLCIDlistPrefix}1066", "Vietnamese");

		//'Welsh
		com_lcid.AddItem($"{gconLCIDlistPrefix}1106", "Welsh");

		//'Xhosa
		com_lcid.AddItem($"{gconLCIDlistPrefix}1076", "Xhosa");

		//'Yi
		com_lcid.AddItem($"{gconLCIDlistPrefix}1144", "Yi");

		//'Yiddish
		com_lcid.AddItem($"{gconLCIDlistPrefix}1085", "Yiddish");

		//'Yoruba
		com_lcid.AddItem($"{gconLCIDlistPrefix}1130", "Yoruba");

		//'Zulu
		com_lcid.AddItem($"{gconLCIDlistPrefix}1077", "Zulu");

		//'HID (Human Interface Device)
		com_lcid.AddItem($"{gconLCIDlistPrefix}1279", "HID (Human Interface Device)");

	}
}
