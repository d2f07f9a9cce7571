Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices

    ''' <summary>
    ''' Members are sorted by name, not by cost stage. Each overhead type sits beside its base type
    ''' only because the names sort that way. The member name, underscore included, is the XML
    ''' value, so renaming or removing one stops any record that carries it from being read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum CostCategoryItemCostType

        '''<remarks/>
        _laborRun

        '''<remarks/>
        _laborRunOverhead

        '''<remarks/>
        _laborSetup

        '''<remarks/>
        _laborSetupOverhead

        '''<remarks/>
        _landed

        '''<remarks/>
        _machineRun

        '''<remarks/>
        _machineRunOverhead

        '''<remarks/>
        _machineSetup

        '''<remarks/>
        _machineSetupOverhead

        '''<remarks/>
        _material

        '''<remarks/>
        _materialOverhead

        '''<remarks/>
        _outsourcingCharge

        '''<remarks/>
        _service
    End Enum

    ''' <summary>
    ''' Only four zones are listed. An update-timezone value outside them cannot be deserialized
    ''' into this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum CurrencyFxRateUpdateTimezone

        '''<remarks/>
        _americaNewYork

        '''<remarks/>
        _asiaMagadan

        '''<remarks/>
        _asiaTokyo

        '''<remarks/>
        _europeParis
    End Enum

    ''' <summary>
    ''' _two is declared first, so CInt gives 0 for two-digit precision and 1 for zero-digit
    ''' precision. The integer is never a count of decimal places. A field never assigned also reads
    ''' as _two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum CurrencyCurrencyPrecision

        '''<remarks/>
        _two

        '''<remarks/>
        _zero
    End Enum

    ''' <summary>
    ''' Entries are named country then language, with exceptions that name no country, such as
    ''' _bengali, _haitian and the metal units _goldOunce, _palladiumOunce, _platinumOunce and
    ''' _silverOunce. Some countries have two members, one with a Euro suffix, for example
    ''' _franceFrench and _franceFrenchEuro. These are distinct values and nothing here maps one to
    ''' the other. The zero default is _afghanistanPashto, so an unset field looks like a real
    ''' choice. Numeric values follow declaration order, so inserting a member shifts every later
    ''' value and would make stored integers point at different locales.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.accounting_2021_1.lists.webservices.netsuite.com")>
    Public Enum CurrencyLocale

        '''<remarks/>
        _afghanistanPashto

        '''<remarks/>
        _afghanistanPersian

        '''<remarks/>
        _alandIslandsSwedish

        '''<remarks/>
        _albaniaAlbanian

        '''<remarks/>
        _algeriaArabic

        '''<remarks/>
        _angolaPortuguese

        '''<remarks/>
        _anguillaEnglish

        '''<remarks/>
        _antiguaAndBarbudaEnglish

        '''<remarks/>
        _argentinaSpanish

        '''<remarks/>
        _armeniaArmenian

        '''<remarks/>
        _arubaEnglish

        '''<remarks/>
        _arubaPortuguese

        '''<remarks/>
        _australiaEnglish

        '''<remarks/>
        _austriaGerman

        '''<remarks/>
        _azerbaijanAzerbaijani

        '''<remarks/>
        _bahamasEnglish

        '''<remarks/>
        _bahrainArabic

        '''<remarks/>
        _barbadosEnglish

        '''<remarks/>
        _belarusByelorussian

        '''<remarks/>
        _belgiumDutch

        '''<remarks/>
        _belgiumFrench

        '''<remarks/>
        _belizeEnglish

        '''<remarks/>
        _bengali

        '''<remarks/>
        _beninFrench

        '''<remarks/>
        _bermudaEnglish

        '''<remarks/>
        _bhutanDzongkha

        '''<remarks/>
        _boliviaSpanish

        '''<remarks/>
        _bonaireSaintEustatiusAndSabaDutch

        '''<remarks/>
        _bosniaAndHerzegovinaBosnian

        '''<remarks/>
        _botswanaEnglish

        '''<remarks/>
        _brazilPortuguese

        '''<remarks/>
        _bruneiMalay

        '''<remarks/>
        _bulgariaBulgarian

        '''<remarks/>
        _burkinaFasoFrench

        '''<remarks/>
        _burundiFrench

        '''<remarks/>
        _cambodiaKhmer

        '''<remarks/>
        _cameroonFrench

        '''<remarks/>
        _canadaEnglish

        '''<remarks/>
        _canadaFrench

        '''<remarks/>
        _canaryIslandsSpanish

        '''<remarks/>
        _capeVerdePortuguese

        '''<remarks/>
        _caymanIslandsEnglish

        '''<remarks/>
        _centralAfricanRepublicFrench

        '''<remarks/>
        _ceutaAndMelillaSpanish

        '''<remarks/>
        _chadFrench

        '''<remarks/>
        _chileSpanish

        '''<remarks/>
        _chinaChinese

        '''<remarks/>
        _colombiaSpanish

        '''<remarks/>
        _comorosFrench

        '''<remarks/>
        _congoDemocraticRepublicEnglish

        '''<remarks/>
        _congoDemocraticRepublicFrench

        '''<remarks/>
        _congoRepublicOfFrench

        '''<remarks/>
        _costaRicaSpanish

        '''<remarks/>
        _coteDivoireFrench

        '''<remarks/>
        _croatiaCroatian

        '''<remarks/>
        _cubaSpanish

        '''<remarks/>
        _curacaoDutch

        '''<remarks/>
        _cyprusEnglish

        '''<remarks/>
        _cyprusEnglishEuro

        '''<remarks/>
        _czechRepublicCzech

        '''<remarks/>
        _denmarkDanish

        '''<remarks/>
        _djiboutiArabic

        '''<remarks/>
        _djiboutiFrench

        '''<remarks/>
        _dominicaEnglish

        '''<remarks/>
        _dominicanRepublicSpanish

        '''<remarks/>
        _ecuadorSpanish

        '''<remarks/>
        _egyptArabic

        '''<remarks/>
        _elSalvadorSpanish

        '''<remarks/>
        _equatorialGuineaSpanish

        '''<remarks/>
        _eritreaAfar

        '''<remarks/>
        _estoniaEstonian

        '''<remarks/>
        _ethiopiaAmharic

        '''<remarks/>
        _falklandIslandsEnglish

        '''<remarks/>
        _fijiFijian

        '''<remarks/>
        _finlandFinnish

        '''<remarks/>
        _finlandFinnishEuro

        '''<remarks/>
        _franceFrench

        '''<remarks/>
        _franceFrenchEuro

        '''<remarks/>
        _frenchPolynesiaFrench

        '''<remarks/>
        _gabonFrench

        '''<remarks/>
        _gambiaEnglish

        '''<remarks/>
        _georgiaGeorgian

        '''<remarks/>
        _germanyGerman

        '''<remarks/>
        _germanyGermanEuro

        '''<remarks/>
        _ghanaEnglish

        '''<remarks/>
        _gibraltarEnglish

        '''<remarks/>
        _goldOunce

        '''<remarks/>
        _greeceGreek

        '''<remarks/>
        _grenadaEnglish

        '''<remarks/>
        _guatemalaSpanish

        '''<remarks/>
        _guineaBissauPortuguese

        '''<remarks/>
        _guineaFrench

        '''<remarks/>
        _guyanaEnglish

        '''<remarks/>
        _haitian

        '''<remarks/>
        _hondurasSpanish

        '''<remarks/>
        _hongKongChinese

        '''<remarks/>
        _hungaryHungarian

        '''<remarks/>
        _icelandIcelandic

        '''<remarks/>
        _indiaEnglish

        '''<remarks/>
        _indiaGujarati

        '''<remarks/>
        _indiaHindi

        '''<remarks/>
        _indiaKannada

        '''<remarks/>
        _indiaMarathi

        '''<remarks/>
        _indiaPanjabi

        '''<remarks/>
        _indiaTamil

        '''<remarks/>
        _indiaTelugu

        '''<remarks/>
        _indonesiaIndonesian

        '''<remarks/>
        _iranPersian

        '''<remarks/>
        _iraqArabic

        '''<remarks/>
        _irelandEnglish

        '''<remarks/>
        _israelHebrew

        '''<remarks/>
        _italyItalian

        '''<remarks/>
        _italyItalianEuro

        '''<remarks/>
        _jamaicaEnglish

        '''<remarks/>
        _japanJapanese

        '''<remarks/>
        _jordanArabic

        '''<remarks/>
        _jordanEnglish

        '''<remarks/>
        _kazakhstanRussian

        '''<remarks/>
        _kenyaEnglish

        '''<remarks/>
        _kuwaitArabic

        '''<remarks/>
        _kuwaitEnglish

        '''<remarks/>
        _kyrgyzstanRussian

        '''<remarks/>
        _laosLao

        '''<remarks/>
        _latviaLatvianLettish

        '''<remarks/>
        _lebanonArabic

        '''<remarks/>
        _lesothoEnglish

        '''<remarks/>
        _liberiaEnglish

        '''<remarks/>
        _libyaArabic

        '''<remarks/>
        _lithuaniaLithuanian

        '''<remarks/>
        _luxembourgFrench

        '''<remarks/>
        _luxembourgGerman

        '''<remarks/>
        _luxembourgLuxembourgish

        '''<remarks/>
        _macauChinese

        '''<remarks/>
        _macedoniaMacedonian

        '''<remarks/>
        _malawiEnglish

        '''<remarks/>
        _malaysiaMalay

        '''<remarks/>
        _maldivesDhivehi

        '''<remarks/>
        _maliFrench

        '''<remarks/>
        _mauritiusEnglish

        '''<remarks/>
        _mexicoSpanish

        '''<remarks/>
        _moldovaRomanian

        '''<remarks/>
        _moldovaRussian

        '''<remarks/>
        _mongoliaMongolian

        '''<remarks/>
        _moroccoArabic

        '''<remarks/>
        _mozambiquePortuguese

        '''<remarks/>
        _myanmarBurmese

        '''<remarks/>
        _namibiaEnglish

        '''<remarks/>
        _nepalNepali

        '''<remarks/>
        _netherlandsAntillesDutch

        '''<remarks/>
        _netherlandsDutch

        '''<remarks/>
        _netherlandsDutchEuro

        '''<remarks/>
        _newCaledoniaFrench

        '''<remarks/>
        _newZealandEnglish

        '''<remarks/>
        _nicaraguaSpanish

        '''<remarks/>
        _nigerFrench

        '''<remarks/>
        _nigeriaEnglish

        '''<remarks/>
        _northKoreaKorean

        '''<remarks/>
        _norwayNorwegian

        '''<remarks/>
        _omanArabic

        '''<remarks/>
        _pakistanUrdu

        '''<remarks/>
        _palladiumOunce

        '''<remarks/>
        _panamaSpanish

        '''<remarks/>
        _papuaNewGuineaEnglish

        '''<remarks/>
        _paraguaySpanish

        '''<remarks/>
        _peruSpanish

        '''<remarks/>
        _philippinesEnglish

        '''<remarks/>
        _philippinesTagalog

        '''<remarks/>
        _platinumOunce

        '''<remarks/>
        _polandPolish

        '''<remarks/>
        _portugalPortuguese

        '''<remarks/>
        _portugalPortugueseEuro

        '''<remarks/>
        _puertoRicoSpanish

        '''<remarks/>
        _qatarArabic

        '''<remarks/>
        _qatarEnglish

        '''<remarks/>
        _romaniaRomanian

        '''<remarks/>
        _russiaRussian

        '''<remarks/>
        _rwandaFrench

        '''<remarks/>
        _saintBarthelemyFrench

        '''<remarks/>
        _saintHelenaEnglish

        '''<remarks/>
        _saintKittsAndNevisEnglish

        '''<remarks/>
        _saintLuciaEnglish

        '''<remarks/>
        _saintMartinEnglish

        '''<remarks/>
        _saintVincentAndTheGrenadinesEnglish

        '''<remarks/>
        _samoaSamoan

        '''<remarks/>
        _saoTomeAndPrincipePortuguese

        '''<remarks/>
        _saudiArabiaArabic

        '''<remarks/>
        _senegalFrench

        '''<remarks/>
        _serbiaAndMontenegroSerbian

        '''<remarks/>
        _serbiaSerbian

        '''<remarks/>
        _serbiaSerboCroatian

        '''<remarks/>
        _seychellesEnglish

        '''<remarks/>
        _seychellesFrench

        '''<remarks/>
        _sierraLeoneEnglish

        '''<remarks/>
        _silverOunce

        '''<remarks/>
        _singaporeEnglish

        '''<remarks/>
        _sintMaartenDutch

        '''<remarks/>
        _slovakiaSlovak

        '''<remarks/>
        _slovakiaSlovakEuro

        '''<remarks/>
        _sloveniaSlovenian

        '''<remarks/>
        _sloveniaSlovenianEuro

        '''<remarks/>
        _solomonIslandsEnglish

        '''<remarks/>
        _somaliaSomali

        '''<remarks/>
        _southAfricaAfrikaans

        '''<remarks/>
        _southAfricaEnglish

        '''<remarks/>
        _southKoreaKorean

        '''<remarks/>
        _southSudanEnglish

        '''<remarks/>
        _spainCatalan

        '''<remarks/>
        _spainSpanish

        '''<remarks/>
        _spainSpanishEuro

        '''<remarks/>
        _sriLankaSinhalese

        '''<remarks/>
        _sudanArabic

        '''<remarks/>
        _surinameDutch

        '''<remarks/>
        _swazilandSwati

        '''<remarks/>
        _swedenSwedish

        '''<remarks/>
        _switzerlandFrench

        '''<remarks/>
        _switzerlandGerman

        '''<remarks/>
        _switzerlandItalian

        '''<remarks/>
        _syriaArabic

        '''<remarks/>
        _taiwanChinese

        '''<remarks/>
        _tajikistanTajik

        '''<remarks/>
        _tanzaniaEnglish

        '''<remarks/>
        _thailandThai

        '''<remarks/>
        _togoFrench

        '''<remarks/>
        _tongaTonga

        '''<remarks/>
        _trinidadAndTobagoEnglish

        '''<remarks/>
        _tunisiaArabic

        '''<remarks/>
        _turkeyTurkish

        '''<remarks/>
        _turkmenistanTurkmen

        '''<remarks/>
        _turksAndCaicosIslandsEnglish

        '''<remarks/>
        _ugandaEnglish

        '''<remarks/>
        _ukraineUkrainian

        '''<remarks/>
        _unitedArabEmiratesArabic

        '''<remarks/>
        _unitedArabEmiratesEnglish

        '''<remarks/>
        _unitedKingdomEnglish

        '''<remarks/>
        _unitedStatesEnglish

        '''<remarks/>
        _uruguaySpanish

        '''<remarks/>
        _uzbekistanUzbek

        '''<remarks/>
        _vanuatuEnglish

        '''<remarks/>
        _vanuatuFrench

        '''<remarks/>
        _venezuelaSpanish

        '''<remarks/>
        _vietnamVietnamese

        '''<remarks/>
        _wallisAndFutunaFrench

        '''<remarks/>
        _yemenArabic

        '''<remarks/>
        _zambiaEnglish
    End Enum

    ''' <summary>
    ''' This type uses the common platform namespace, not the accounting namespace of its
    ''' neighbours, and must keep it to match the schema. _afterNumber is 0 and the default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum CurrencySymbolPlacement

        '''<remarks/>
        _afterNumber

        '''<remarks/>
        _beforeNumber
    End Enum

    ''' <summary>
    ''' Values on the wire are these camel-case names, not ISO codes; the United States is sent as
    ''' _unitedStates. This enum also uses the common platform namespace. Members are alphabetical,
    ''' so the zero default _afghanistan cannot be told apart from an explicit choice. Some names
    ''' differ from everyday usage, such as _croatiaHrvatska, _slovakRepublic and
    ''' _russianFederation, so a search by plain country name will not find them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:types.common_2021_1.platform.webservices.netsuite.com")>
    Public Enum Country

        '''<remarks/>
        _afghanistan

        '''<remarks/>
        _alandIslands

        '''<remarks/>
        _albania

        '''<remarks/>
        _algeria

        '''<remarks/>
        _americanSamoa

        '''<remarks/>
        _andorra

        '''<remarks/>
        _angola

        '''<remarks/>
        _anguilla

        '''<remarks/>
        _antarctica

        '''<remarks/>
        _antiguaAndBarbuda

        '''<remarks/>
        _argentina

        '''<remarks/>
        _armenia

        '''<remarks/>
        _aruba

        '''<remarks/>
        _australia

        '''<remarks/>
        _austria

        '''<remarks/>
        _azerbaijan

        '''<remarks/>
        _bahamas

        '''<remarks/>
        _bahrain

        '''<remarks/>
        _bangladesh

        '''<remarks/>
        _barbados

        '''<remarks/>
        _belarus

        '''<remarks/>
        _belgium

        '''<remarks/>
        _belize

        '''<remarks/>
        _benin

        '''<remarks/>
        _bermuda

        '''<remarks/>
        _bhutan

        '''<remarks/>
        _bolivia

        '''<remarks/>
        _bonaireSaintEustatiusAndSaba

        '''<remarks/>
        _bosniaAndHerzegovina

        '''<remarks/>
        _botswana

        '''<remarks/>
        _bouvetIsland

        '''<remarks/>
        _brazil

        '''<remarks/>
        _britishIndianOceanTerritory

        '''<remarks/>
        _bruneiDarussalam

        '''<remarks/>
        _bulgaria

        '''<remarks/>
        _burkinaFaso

        '''<remarks/>
        _burundi

        '''<remarks/>
        _cambodia

        '''<remarks/>
        _cameroon

        '''<remarks/>
        _canada

        '''<remarks/>
        _canaryIslands

        '''<remarks/>
        _capeVerde

        '''<remarks/>
        _caymanIslands

        '''<remarks/>
        _centralAfricanRepublic

        '''<remarks/>
        _ceutaAndMelilla

        '''<remarks/>
        _chad

        '''<remarks/>
        _chile

        '''<remarks/>
        _china

        '''<remarks/>
        _christmasIsland

        '''<remarks/>
        _cocosKeelingIslands

        '''<remarks/>
        _colombia

        '''<remarks/>
        _comoros

        '''<remarks/>
        _congoDemocraticPeoplesRepublic

        '''<remarks/>
        _congoRepublicOf

        '''<remarks/>
        _cookIslands

        '''<remarks/>
        _costaRica

        '''<remarks/>
        _coteDIvoire

        '''<remarks/>
        _croatiaHrvatska

        '''<remarks/>
        _cuba

        '''<remarks/>
        _curacao

        '''<remarks/>
        _cyprus

        '''<remarks/>
        _czechRepublic

        '''<remarks/>
        _denmark

        '''<remarks/>
        _djibouti

        '''<remarks/>
        _dominica

        '''<remarks/>
        _dominicanRepublic

        '''<remarks/>
        _eastTimor

        '''<remarks/>
        _ecuador

        '''<remarks/>
        _egypt

        '''<remarks/>
        _elSalvador

        '''<remarks/>
        _equatorialGuinea

        '''<remarks/>
        _eritrea

        '''<remarks/>
        _estonia

        '''<remarks/>
        _ethiopia

        '''<remarks/>
        _falklandIslands

        '''<remarks/>
        _faroeIslands

        '''<remarks/>
        _fiji

        '''<remarks/>
        _finland

        '''<remarks/>
        _france

        '''<remarks/>
        _frenchGuiana

        '''<remarks/>
        _frenchPolynesia

        '''<remarks/>
        _frenchSouthernTerritories

        '''<remarks/>
        _gabon

        '''<remarks/>
        _gambia

        '''<remarks/>
        _georgia

        '''<remarks/>
        _germany

        '''<remarks/>
        _ghana

        '''<remarks/>
        _gibraltar

        '''<remarks/>
        _greece

        '''<remarks/>
        _greenland

        '''<remarks/>
        _grenada

        '''<remarks/>
        _guadeloupe

        '''<remarks/>
        _guam

        '''<remarks/>
        _guatemala

        '''<remarks/>
        _guernsey

        '''<remarks/>
        _guinea

        '''<remarks/>
        _guineaBissau

        '''<remarks/>
        _guyana

        '''<remarks/>
        _haiti

        '''<remarks/>
        _heardAndMcDonaldIslands

        '''<remarks/>
        _holySeeCityVaticanState

        '''<remarks/>
        _honduras

        '''<remarks/>
        _hongKong

        '''<remarks/>
        _hungary

        '''<remarks/>
        _iceland

        '''<remarks/>
        _india

        '''<remarks/>
        _indonesia

        '''<remarks/>
        _iranIslamicRepublicOf

        '''<remarks/>
        _iraq

        '''<remarks/>
        _ireland

        '''<remarks/>
        _isleOfMan

        '''<remarks/>
        _israel

        '''<remarks/>
        _italy

        '''<remarks/>
        _jamaica

        '''<remarks/>
        _japan

        '''<remarks/>
        _jersey

        '''<remarks/>
        _jordan

        '''<remarks/>
        _kazakhstan

        '''<remarks/>
        _kenya

        '''<remarks/>
        _kiribati

        '''<remarks/>
        _koreaDemocraticPeoplesRepublic

        '''<remarks/>
        _koreaRepublicOf

        '''<remarks/>
        _kosovo

        '''<remarks/>
        _kuwait

        '''<remarks/>
        _kyrgyzstan

        '''<remarks/>
        _laoPeoplesDemocraticRepublic

        '''<remarks/>
        _latvia

        '''<remarks/>
        _lebanon

        '''<remarks/>
        _lesotho

        '''<remarks/>
        _liberia

        '''<remarks/>
        _libya

        '''<remarks/>
        _liechtenstein

        '''<remarks/>
        _lithuania

        '''<remarks/>
        _luxembourg

        '''<remarks/>
        _macau

        '''<remarks/>
        _macedonia

        '''<remarks/>
        _madagascar

        '''<remarks/>
        _malawi

        '''<remarks/>
        _malaysia

        '''<remarks/>
        _maldives

        '''<remarks/>
        _mali

        '''<remarks/>
        _malta

        '''<remarks/>
        _marshallIslands

        '''<remarks/>
        _martinique

        '''<remarks/>
        _mauritania

        '''<remarks/>
        _mauritius

        '''<remarks/>
        _mayotte

        '''<remarks/>
        _mexico

        '''<remarks/>
        _micronesiaFederalStateOf

        '''<remarks/>
        _moldovaRepublicOf

        '''<remarks/>
        _monaco

        '''<remarks/>
        _mongolia

        '''<remarks/>
        _montenegro

        '''<remarks/>
        _montserrat

        '''<remarks/>
        _morocco

        '''<remarks/>
        _mozambique

        '''<remarks/>
        _myanmar

        '''<remarks/>
        _namibia

        '''<remarks/>
        _nauru

        '''<remarks/>
        _nepal

        '''<remarks/>
        _netherlands

        '''<remarks/>
        _newCaledonia

        '''<remarks/>
        _newZealand

        '''<remarks/>
        _nicaragua

        '''<remarks/>
        _niger

        '''<remarks/>
        _nigeria

        '''<remarks/>
        _niue

        '''<remarks/>
        _norfolkIsland

        '''<remarks/>
        _northernMarianaIslands

        '''<remarks/>
        _norway

        '''<remarks/>
        _oman

        '''<remarks/>
        _pakistan

        '''<remarks/>
        _palau

        '''<remarks/>
        _panama

        '''<remarks/>
        _papuaNewGuinea

        '''<remarks/>
        _paraguay

        '''<remarks/>
        _peru

        '''<remarks/>
        _philippines

        '''<remarks/>
        _pitcairnIsland

        '''<remarks/>
        _poland

        '''<remarks/>
        _portugal

        '''<remarks/>
        _puertoRico

        '''<remarks/>
        _qatar

        '''<remarks/>
        _reunionIsland

        '''<remarks/>
        _romania

        '''<remarks/>
        _russianFederation

        '''<remarks/>
        _rwanda

        '''<remarks/>
        _saintBarthelemy

        '''<remarks/>
        _saintHelena

        '''<remarks/>
        _saintKittsAndNevis

        '''<remarks/>
        _saintLucia

        '''<remarks/>
        _saintMartin

        '''<remarks/>
        _saintVincentAndTheGrenadines

        '''<remarks/>
        _samoa

        '''<remarks/>
        _sanMarino

        '''<remarks/>
        _saoTomeAndPrincipe

        '''<remarks/>
        _saudiArabia

        '''<remarks/>
        _senegal

        '''<remarks/>
        _serbia

        '''<remarks/>
        _seychelles

        '''<remarks/>
        _sierraLeone

        '''<remarks/>
        _singapore

        '''<remarks/>
        _sintMaarten

        '''<remarks/>
        _slovakRepublic

        '''<remarks/>
        _slovenia

        '''<remarks/>
        _solomonIslands

        '''<remarks/>
        _somalia

        '''<remarks/>
        _southAfrica

        '''<remarks/>
        _southGeorgia

        '''<remarks/>
        _southSudan

        '''<remarks/>
        _spain

        '''<remarks/>
        _sriLanka

        '''<remarks/>
        _stateOfPalestine

        '''<remarks/>
        _stPierreAndMiquelon

        '''<remarks/>
        _sudan

        '''<remarks/>
        _suriname

        '''<remarks/>
        _svalbardAndJanMayenIslands

        '''<remarks/>
        _swaziland

        '''<remarks/>
        _sweden

        '''<remarks/>
        _switzerland

        '''<remarks/>
        _syrianArabRepublic

        '''<remarks/>
        _taiwan

        '''<remarks/>
        _tajikistan

        '''<remarks/>
        _tanzania

        '''<remarks/>
        _thailand

        '''<remarks/>
        _togo

        '''<remarks/>
        _tokelau

        '''<remarks/>
        _tonga

        '''<remarks/>
        _trinidadAndTobago

        '''<remarks/>
        _tunisia

        '''<remarks/>
        _turkey

        '''<remarks/>
        _turkmenistan

        '''<remarks/>
        _turksAndCaicosIslands

        '''<remarks/>
        _tuvalu

        '''<remarks/>
        _uganda

        '''<remarks/>
        _ukraine

        '''<remarks/>
        _unitedArabEmirates

        '''<remarks/>
        _unitedKingdom

        '''<remarks/>
        _unitedStates

        '''<remarks/>
        _uruguay

        '''<remarks/>
        _uSMinorOutlyingIslands

        '''<remarks/>
        _uzbekistan

        '''<remarks/>
        _vanuatu

        '''<remarks/>
        _venezuela

        '''<remarks/>
        _vietnam

        '''<remarks/>
        _virginIslandsBritish

        '''<remarks/>
        _virginIslandsUSA

        '''<remarks/>
        _wallisAndFutunaIslands

        '''<remarks/>
        _westernSahara

        '''<remarks/>
        _yemen

        '''<remarks/>
        _zambia

        '''<remarks/>
        _zimbabwe
    End Enum

End Namespace
