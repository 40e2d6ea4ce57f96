/*
 * Holds one company activity row as a bindable model, which CaricaAttivita fills through
 * GestioneDB.CopiaProprieta from an aziendeattivita row. Every setter stores the value and then
 * passes the property's own name to OnPropertyChanged, even when the value has not changed. The
 * IDataErrorInfo members report no error for the object or for any column.
 */
using Libreria;
using Libreria.Model;
using System;
using System.ComponentModel;

namespace Numerazioni.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged and IsValid members used
    /// below.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Row key of the activity. The link to the company is IdAziende, which CaricaAttivita
        /// compares with Aziende.Id.
        /// </summary>
        int id; public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        short idaziende; public short IdAziende { get { return idaziende; } set { idaziende = value; OnPropertyChanged("IdAziende"); } }
        /// <summary>
        /// Codice is a byte, so its values run from 0 to 255.
        /// </summary>
        byte codice; public byte Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// LunghezzaMax carries a limit of 50 for this text. The same attribute appears with 10, 5
        /// and 4 on other strings.
        /// </summary>
        string descrizione; [LunghezzaMax(50)] public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Nullable dates: null stands for a date not set, and the setter accepts it like any other
        /// value.
        /// </summary>
        DateTime? datainizioattivita; public DateTime? DataInizioAttivita { get { return datainizioattivita; } set { datainizioattivita = value; OnPropertyChanged("DataInizioAttivita"); } }
        DateTime? datafineattivita; public DateTime? DataFineAttivita { get { return datafineattivita; } set { datafineattivita = value; OnPropertyChanged("DataFineAttivita"); } }
        int? atecofin2004; public int? Atecofin2004 { get { return atecofin2004; } set { atecofin2004 = value; OnPropertyChanged("Atecofin2004"); } }
        string descrizioneattivita; [LunghezzaMax(50)] public string DescrizioneAttivita { get { return descrizioneattivita; } set { descrizioneattivita = value; OnPropertyChanged("DescrizioneAttivita"); } }
        int? atecofin2007; public int? Atecofin2007 { get { return atecofin2007; } set { atecofin2007 = value; OnPropertyChanged("Atecofin2007"); } }
        string descrizioneattivita2007; [LunghezzaMax(50)] public string DescrizioneAttivita2007 { get { return descrizioneattivita2007; } set { descrizioneattivita2007 = value; OnPropertyChanged("DescrizioneAttivita2007"); } }
        int? idufficioiva; public int? IdUfficioIva { get { return idufficioiva; } set { idufficioiva = value; OnPropertyChanged("IdUfficioIva"); } }
        /// <summary>
        /// The sw properties are nullable booleans, so each has three states: true, false and null.
        /// The names passed to OnPropertyChanged keep the lowercase sw prefix exactly as declared,
        /// since the string must match the property name.
        /// </summary>
        bool? swanticipoinfortunio; public bool? swAnticipoInfortunio { get { return swanticipoinfortunio; } set { swanticipoinfortunio = value; OnPropertyChanged("swAnticipoInfortunio"); } }
        bool? swarrotondamento; public bool? swArrotondamento { get { return swarrotondamento; } set { swarrotondamento = value; OnPropertyChanged("swArrotondamento"); } }
        bool? swintegrazionemalattia; public bool? swIntegrazioneMalattia { get { return swintegrazionemalattia; } set { swintegrazionemalattia = value; OnPropertyChanged("swIntegrazioneMalattia"); } }
        bool? swstampaferie; public bool? swStampaFerie { get { return swstampaferie; } set { swstampaferie = value; OnPropertyChanged("swStampaFerie"); } }
        /// <summary>
        /// CifreIntere carries a number on integer properties: 2 here, 3 and 4 on others.
        /// </summary>
        int? tab1modap1; [CifreIntere(2)] public int? Tab1ModAP1 { get { return tab1modap1; } set { tab1modap1 = value; OnPropertyChanged("Tab1ModAP1"); } }
        int? tab2modap1; [CifreIntere(3)] public int? Tab2ModAP1 { get { return tab2modap1; } set { tab2modap1 = value; OnPropertyChanged("Tab2ModAP1"); } }
        bool? swcalcoloratei; public bool? swCalcoloRatei { get { return swcalcoloratei; } set { swcalcoloratei = value; OnPropertyChanged("swCalcoloRatei"); } }
        bool? swnoststudiocedolino; public bool? swNoStStudioCedolino { get { return swnoststudiocedolino; } set { swnoststudiocedolino = value; OnPropertyChanged("swNoStStudioCedolino"); } }
        string laserautorizzazione; [LunghezzaMax(10)] public string LaserAutorizzazione { get { return laserautorizzazione; } set { laserautorizzazione = value; OnPropertyChanged("LaserAutorizzazione"); } }
        DateTime? laserautodata; public DateTime? LaserAutoData { get { return laserautodata; } set { laserautodata = value; OnPropertyChanged("LaserAutoData"); } }
        string lasersede; [LunghezzaMax(5)] public string LaserSede { get { return lasersede; } set { lasersede = value; OnPropertyChanged("LaserSede"); } }
        int? lasernumeratore; [CifreIntere(4)] public int? LaserNumeratore { get { return lasernumeratore; } set { lasernumeratore = value; OnPropertyChanged("LaserNumeratore"); } }
        DateTime? dataconferimento; public DateTime? DataConferimento { get { return dataconferimento; } set { dataconferimento = value; OnPropertyChanged("DataConferimento"); } }
        string inailindicpat; [LunghezzaMax(4)] public string InailIndicPat { get { return inailindicpat; } set { inailindicpat = value; OnPropertyChanged("InailIndicPat"); } }
        int? entibilateralisigla; public int? EntiBilateraliSigla { get { return entibilateralisigla; } set { entibilateralisigla = value; OnPropertyChanged("EntiBilateraliSigla"); } }
        int? unitarls; [CifreIntere(3)] public int? UnitaRls { get { return unitarls; } set { unitarls = value; OnPropertyChanged("UnitaRls"); } }
        bool? swanft4; public bool? swAnft4 { get { return swanft4; } set { swanft4 = value; OnPropertyChanged("swAnft4"); } }
        int? idsede; public int? IdSede { get { return idsede; } set { idsede = value; OnPropertyChanged("IdSede"); } }
        int? cespitigruppo; public int? CespitiGruppo { get { return cespitigruppo; } set { cespitigruppo = value; OnPropertyChanged("CespitiGruppo"); } }
        int? cespitispecie; public int? CespitiSpecie { get { return cespitispecie; } set { cespitispecie = value; OnPropertyChanged("CespitiSpecie"); } }
        int? giornopatrono; public int? GiornoPatrono { get { return giornopatrono; } set { giornopatrono = value; OnPropertyChanged("GiornoPatrono"); } }
        int? provinciasede; public int? ProvinciaSede { get { return provinciasede; } set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }
        /// <summary>
        /// Unlike every other string property here, TipoPaghe has no LunghezzaMax attribute.
        /// </summary>
        string tipopaghe; public string TipoPaghe { get { return tipopaghe; } set { tipopaghe = value; OnPropertyChanged("TipoPaghe"); } }
        /// <summary>
        /// Always null, so no object-level error message is ever reported.
        /// </summary>
        public string Error => null;
        /// <summary>
        /// IDataErrorInfo indexer, called with a property name. The name in columnName is never
        /// read.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Sets IsValid to true and returns null on every call. As a result, no column ever
                // reports an error, and checking any column resets IsValid to true.
                IsValid = true; string campo = null;
                return campo;
            }
        }
    }
}
