/*
 * Holds one work-relationship record as a flat set of private fields, each exposed through a
 * property whose setter stores the value and then calls the inherited OnPropertyChanged with the
 * property's name. Identifiers, dates, codes, switches and amounts are kept apart by type:
 * non-nullable fields read as 0 or DateTime.MinValue until they are set, while nullable ones read
 * as null. Unlike the two validated models alongside it, this class adds no IDataErrorInfo checks,
 * so every value is stored as given.
 */
using Libreria;
using System;

namespace AccontiCedolini.Model
{
    public class Rapportilavoro : ZENRELORModel
    {
        /// <summary>
        /// The fields have no access modifier, so they are private. Outside code reaches them only
        /// through the properties, and each change made that way goes through OnPropertyChanged.
        /// </summary>
        int id;
        /// <summary>
        /// Stored as a short, with a range of -32768 to 32767. In an unchecked context, casting an
        /// int of 40000 gives 40000 - 65536 = -25536.
        /// </summary>
        short idazienda;
        int idanagrafica;
        /// <summary>
        /// Non-nullable: a value that was never assigned reads DateTime.MinValue, so an absent date
        /// has to be tested against that value, not null.
        /// </summary>
        DateTime dataassunzione;
        /// <summary>
        /// The nullable dates from here on use null for an absent value. Comparing a null DateTime?
        /// with &lt; or &gt; yields false in both directions.
        /// </summary>
        DateTime? datalicenziamento;
        DateTime? dataanzianita;
        DateTime? datatermineprevista;
        DateTime? dataproroga;
        /// <summary>
        /// This code and the Tipo* strings get no length or value check in this class, and both
        /// null and empty are accepted.
        /// </summary>
        string stato;
        /// <summary>
        /// bool? switches have three states, and a test like swAttesaDocumentazioneAnf == true
        /// treats null the same as false.
        /// </summary>
        bool? swattesadocumentazioneanf;
        int progressivoassunzione;
        int? identificativopresenze;
        int? idprofilosindacato;
        string tipomaturazioneferie;
        string tipomaturazionepermessi;
        /// <summary>
        /// These counts are int?, so null stays distinct from 0.
        /// </summary>
        int? feriepersonali;
        int? permessipersonali;
        string tipoassunzioneuniemens;
        string tipolicenziamentouniemens;
        string tipolavoratoreuniemens;
        string tipolavoratorestatisticouniemens;
        DateTime? datasceltatfr;
        string tiposceltatfr;
        DateTime? dataiscrizioneprevidenzaobbligatoria;
        int? idprofilofondo;
        DateTime? dataiscrizionefondo;
        string numeroiscrizionefondo;
        string tipoiscrizionefondo;
        int? meseinizioversamentotesoreria;
        bool? swesenzionetesoreria;
        /// <summary>
        /// Amounts are decimal?, and lifted arithmetic returns null if any operand is null. So
        /// ArretratiTesoreria + InteressiArretratiTesoreria is null when either is unset, while
        /// calling GetValueOrDefault() on each treats null as 0.
        /// </summary>
        decimal? arretratitesoreria;
        decimal? interessiarretratitesoreria;
        decimal? riduzionectrarretratitesoreria;
        int? idattivitatesoreria;
        string matricolaprovenienza;
        bool? swsociolavoratore;
        decimal? accantonamentoazienda2000;
        decimal? accantonamentofondi2000;
        /// <summary>
        /// This count is int? and holds whole numbers only, while the two ...TempoParziale fields
        /// below are decimal? and can hold fractions such as 4.5.
        /// </summary>
        int? mesianzianita2000tempopieno;
        decimal? mesianzianita2000tempoparziale;
        decimal? mesianzianita2000tempoparzialeutili;

        /// <summary>
        /// Each setter passes bridator own property name as a literal string. Renaming a property
        /// without updating that string stops WPF bindings on it from refreshing.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// The setter takes a short, so assigning an int variable does not compile without a cast,
        /// while an int constant within range converts implicitly.
        /// </summary>
        public short IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }
        /// <summary>
        /// Setters do not compare the old and new values, so assigning the same value again still
        /// calls OnPropertyChanged.
        /// </summary>
        public DateTime DataAssunzione { get { return dataassunzione; } set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); } }
        public DateTime? DataLicenziamento { get { return datalicenziamento; } set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); } }
        public DateTime? DataAnzianita { get { return dataanzianita; } set { dataanzianita = value; OnPropertyChanged("DataAnzianita"); } }
        public DateTime? DataTerminePrevista { get { return datatermineprevista; } set { datatermineprevista = value; OnPropertyChanged("DataTerminePrevista"); } }
        public DateTime? DataProroga { get { return dataproroga; } set { dataproroga = value; OnPropertyChanged("DataProroga"); } }
        public string Stato { get { return stato; } set { stato = value; OnPropertyChanged("Stato"); } }
        /// <summary>
        /// Property names that start with a lowercase sw are notified with exactly that casing. The
        /// string has to match the property name character for character.
        /// </summary>
        public bool? swAttesaDocumentazioneAnf { get { return swattesadocumentazioneanf; } set { swattesadocumentazioneanf = value; OnPropertyChanged("swAttesaDocumentazioneAnf"); } }
        public int ProgressivoAssunzione { get { return progressivoassunzione; } set { progressivoassunzione = value; OnPropertyChanged("ProgressivoAssunzione"); } }
        public int? IdentificativoPresenze { get { return identificativopresenze; } set { identificativopresenze = value; OnPropertyChanged("IdentificativoPresenze"); } }
        public int? IdProfiloSindacato { get { return idprofilosindacato; } set { idprofilosindacato = value; OnPropertyChanged("IdProfiloSindacato"); } }
        public string TipoMaturazioneFerie { get { return tipomaturazioneferie; } set { tipomaturazioneferie = value; OnPropertyChanged("TipoMaturazioneFerie"); } }
        public string TipoMaturazionePermessi { get { return tipomaturazionepermessi; } set { tipomaturazionepermessi = value; OnPropertyChanged("TipoMaturazionePermessi"); } }
        public int? FeriePersonali { get { return feriepersonali; } set { feriepersonali = value; OnPropertyChanged("FeriePersonali"); } }
        public int? PermessiPersonali { get { return permessipersonali; } set { permessipersonali = value; OnPropertyChanged("PermessiPersonali"); } }
        /// <summary>
        /// The four ...Uniemens codes are plain strings with no length attribute. Cedolinitipi, by
        /// contrast, marks its Tipo with LunghezzaMax(1).
        /// </summary>
        public string TipoAssunzioneUniemens { get { return tipoassunzioneuniemens; } set { tipoassunzioneuniemens = value; OnPropertyChanged("TipoAssunzioneUniemens"); } }
        public string TipoLicenziamentoUniemens { get { return tipolicenziamentouniemens; } set { tipolicenziamentouniemens = value; OnPropertyChanged("TipoLicenziamentoUniemens"); } }
        public string TipoLavoratoreUniemens { get { return tipolavoratoreuniemens; } set { tipolavoratoreuniemens = value; OnPropertyChanged("TipoLavoratoreUniemens"); } }
        public string TipoLavoratoreStatisticoUniemens { get { return tipolavoratorestatisticouniemens; } set { tipolavoratorestatisticouniemens = value; OnPropertyChanged("TipoLavoratoreStatisticoUniemens"); } }
        public DateTime? DataSceltaTfr { get { return datasceltatfr; } set { datasceltatfr = value; OnPropertyChanged("DataSceltaTfr"); } }
        public string TipoSceltaTfr { get { return tiposceltatfr; } set { tiposceltatfr = value; OnPropertyChanged("TipoSceltaTfr"); } }
        public DateTime? DataIscrizionePrevidenzaObbligatoria { get { return dataiscrizioneprevidenzaobbligatoria; } set { dataiscrizioneprevidenzaobbligatoria = value; OnPropertyChanged("DataIscrizionePrevidenzaObbligatoria"); } }
        public int? IdProfiloFondo { get { return idprofilofondo; } set { idprofilofondo = value; OnPropertyChanged("IdProfiloFondo"); } }
        public DateTime? DataIscrizioneFondo { get { return dataiscrizionefondo; } set { dataiscrizionefondo = value; OnPropertyChanged("DataIscrizioneFondo"); } }
        public string NumeroIscrizioneFondo { get { return numeroiscrizionefondo; } set { numeroiscrizionefondo = value; OnPropertyChanged("NumeroIscrizioneFondo"); } }
        public string TipoIscrizioneFondo { get { return tipoiscrizionefondo; } set { tipoiscrizionefondo = value; OnPropertyChanged("TipoIscrizioneFondo"); } }
        public int? MeseInizioVersamentoTesoreria { get { return meseinizioversamentotesoreria; } set { meseinizioversamentotesoreria = value; OnPropertyChanged("MeseInizioVersamentoTesoreria"); } }
        public bool? swEsenzioneTesoreria { get { return swesenzionetesoreria; } set { swesenzionetesoreria = value; OnPropertyChanged("swEsenzioneTesoreria"); } }
        /// <summary>
        /// Setting any one of these ...Tesoreria amounts notifies only its own name, and no
        /// property in this class is computed from them.
        /// </summary>
        public decimal? ArretratiTesoreria { get { return arretratitesoreria; } set { arretratitesoreria = value; OnPropertyChanged("ArretratiTesoreria"); } }
        public decimal? InteressiArretratiTesoreria { get { return interessiarretratitesoreria; } set { interessiarretratitesoreria = value; OnPropertyChanged("InteressiArretratiTesoreria"); } }
        public decimal? RiduzioneCtrArretratiTesoreria { get { return riduzionectrarretratitesoreria; } set { riduzionectrarretratitesoreria = value; OnPropertyChanged("RiduzioneCtrArretratiTesoreria"); } }
        public int? IdAttivitaTesoreria { get { return idattivitatesoreria; } set { idattivitatesoreria = value; OnPropertyChanged("IdAttivitaTesoreria"); } }
        public string MatricolaProvenienza { get { return matricolaprovenienza; } set { matricolaprovenienza = value; OnPropertyChanged("MatricolaProvenienza"); } }
        public bool? swSocioLavoratore { get { return swsociolavoratore; } set { swsociolavoratore = value; OnPropertyChanged("swSocioLavoratore"); } }
        public decimal? AccantonamentoAzienda2000 { get { return accantonamentoazienda2000; } set { accantonamentoazienda2000 = value; OnPropertyChanged("AccantonamentoAzienda2000"); } }
        public decimal? AccantonamentoFondi2000 { get { return accantonamentofondi2000; } set { accantonamentofondi2000 = value; OnPropertyChanged("AccantonamentoFondi2000"); } }
        public int? MesiAnzianita2000TempoPieno { get { return mesianzianita2000tempopieno; } set { mesianzianita2000tempopieno = value; OnPropertyChanged("MesiAnzianita2000TempoPieno"); } }
        /// <summary>
        /// Combining these decimal? values with the int? full-time count yields a decimal?. For
        /// example, 12 + 4.5 = 16.5, and the result is null if any part is null.
        /// </summary>
        public decimal? MesiAnzianita2000TempoParziale { get { return mesianzianita2000tempoparziale; } set { mesianzianita2000tempoparziale = value; OnPropertyChanged("MesiAnzianita2000TempoParziale"); } }
        public decimal? MesiAnzianita2000TempoParzialeUtili { get { return mesianzianita2000tempoparzialeutili; } set { mesianzianita2000tempoparzialeutili = value; OnPropertyChanged("MesiAnzianita2000TempoParzialeUtili"); } }
    }
}
