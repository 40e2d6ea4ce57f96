/*
 * Defines the data shapes the export works with; nothing here does more than get and set values.
 * DatiExport holds the settings chosen in the view together with the list of companies. The
 * Aziende and AziendeSedi subclasses add a few notifying fields to the shared company record.
 * Every other class is a plain record of auto-properties keyed per employee, site or position,
 * with no change notification. Array properties are allocated at fixed sizes when each object is
 * built, and callers fill them in place by index.
 */
using Libreria;
using System;

namespace EsportazioneCP.Model
{
    /// <summary>
    /// Export settings bound to the WPF view. Each setter raises OnPropertyChanged with the
    /// property name as a string literal. If a property is renamed, bridator string must be renamed too,
    /// or bindings on that property stop updating. Setters raise the event even when the new value
    /// equals the old one.
    /// </summary>
    public class DatiExport : ZENRELORModel
    {
        /// <summary>
        /// Starts null, so code that enumerates ListaAziende before the view assigns it must handle
        /// null. Its items are the Aziende subclass below, which carries the Selezione flag, not
        /// the base company record.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Aziende> listaaziende;
        /// <summary>
        /// Adding or removing items raises the collection's own change events without passing
        /// through this setter. Only replacing the whole collection raises OnPropertyChanged for
        /// ListaAziende.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// No trimming or validation is applied. An empty string and null are stored as given, and
        /// the field stays null until something assigns it.
        /// </summary>
        private string riferimentocliente;
        public string RiferimentoCliente
        {
            get { return riferimentocliente; }
            set
            {
                riferimentocliente = value;
                OnPropertyChanged("RiferimentoCliente");
            }
        }
        
        /// <summary>
        /// Unlike the other string settings, this one starts as "DB" rather than null, so a reader
        /// that runs before the view sets it still gets that value.
        /// </summary>
        private string dborigine = "DB";
        public string DBOrigine
        {
            get { return dborigine; }
            set
            {
                dborigine = value;
                OnPropertyChanged("DBOrigine");
            }
        }
        
        /// <summary>
        /// Mese and Anno both start at 0 and neither setter checks a range. A value of 0, 13 or a
        /// negative number is stored and announced like any other.
        /// </summary>
        private int mese;
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }
        
        private int anno;
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// The flag and PrefissoNumerico below are independent. Turning the flag off leaves
        /// PrefissoNumerico at its last value, for example 5, so a consumer has to test the flag
        /// before using the number.
        /// </summary>
        private bool swprefissonumerico;
        public bool swPrefissoNumerico
        {
            get { return swprefissonumerico; }
            set
            {
                swprefissonumerico = value;
                OnPropertyChanged("swPrefissoNumerico");
            }
        }

        private int prefissonumerico;
        public int PrefissoNumerico
        {
            get { return prefissonumerico; }
            set
            {
                prefissonumerico = value;
                OnPropertyChanged("PrefissoNumerico");
            }
        }

        /// <summary>
        /// Plain integer that starts at 0, with no range or lookup check in the setter.
        /// </summary>
        private int licenzauso;
        public int LicenzaUso
        {
            get { return licenzauso; }
            set
            {
                licenzauso = value;
                OnPropertyChanged("LicenzaUso");
            }
        }

    }

    /// <summary>
    /// Declaring a class named Aziende here means that, inside this namespace, an unqualified
    /// Aziende resolves to this subclass. The base class therefore has to be written with its full
    /// namespace, as it is on this line. Selezione starts false, and its setter relies on the
    /// OnPropertyChanged that the base class exposes.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        private bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }
    }

    /// <summary>
    /// Derives from the base company record, not from the Aziende subclass above, so it has no
    /// Selezione flag. Id and IdAnagrafica are separate integers, both starting at 0, and nothing
    /// here ties one to the other.
    /// </summary>
    public class AziendeSedi : GestioneAnagrafica.Model.Aziende
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

    }

    /// <summary>
    /// Inherits from the same notifying base as DatiExport, but every member is an auto-property,
    /// so none of these setters raises OnPropertyChanged. Dates such as DataNascita, DataAssunzione
    /// and ScadenzaTD are strings in whatever format the producer wrote. Matricola is a string here
    /// but an int in most other records, so joining them needs a conversion. The decimals Compenso,
    /// AliquotaFiscaleFissa and RedditoPresunto default to 0, which cannot be told apart from a
    /// real zero.
    /// </summary>
    public class Dipendenti : ZENRELORModel
    {
        public string Matricola { get; set; }
        public string Qualifica { get; set; }
        public string SubQualifica { get; set; }
        public string TipoRapporto { get; set; }
        public string TipoPaga { get; set; }
        public string PartTime { get; set; }
        public string TipoPartTime { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string Sesso { get; set; }
        public string ComuneNascita { get; set; }
        public string ProvinciaNascita { get; set; }
        public string DataNascita { get; set; }
        public string CodiceFiscale { get; set; }
        public string TipoIndirizzo { get; set; }
        public string Indirizzo { get; set; }
        public string NumeroCivico { get; set; }
        public string ComuneDomicilio { get; set; }
        public string ProvinciaDomicilio { get; set; }
        public string CapDomicilio { get; set; }
        public string CodiceComuneDomicilio { get; set; }
        public string IndirizzoResidenza { get; set; }
        public string ComuneResidenza { get; set; }
        public string ProvinciaResidenza { get; set; }
        public string CapResidenza { get; set; }
        public string Qualifica2 { get; set; }
        public string SubQualifica2 { get; set; }
        public string Matricola2 { get; set; }
        public string Posizione { get; set; }
        public string DataAssunzione { get; set; }
        public string DataLicenziamento { get; set; }
        public string TipoCessazione { get; set; }
        public string CodiceLivello { get; set; }
        public string TempoDeterminato { get; set; }
        public string CausaleScadenza { get; set; }
        public string ScadenzaTD { get; set; }
        public string Mansione { get; set; }
        public string PosizioneINAIL { get; set; }
        public string PosizioneINPS { get; set; }
        public string QualificaISTAT { get; set; }
        public string TipoAssunzione { get; set; }
        public string StatoCivile { get; set; }
        public string TitoloStudio { get; set; }
        public string LSA { get; set; }
        public string TipoRapportoCollaboratori { get; set; }
        public string TipoAttivitaCollaboratori { get; set; }
        public string AltraAssicurazioneCollaboratori { get; set; }
        public string Aliquota { get; set; }
        public decimal Compenso { get; set; }
        public string Iban { get; set; }
        public string MatricolaProvenienza { get; set; }
        public string LiquidazioneTredicesima { get; set; }
        public string LiquidazioneQuattordicesima { get; set; }
        public decimal AliquotaFiscaleFissa { get; set; }
        public decimal RedditoPresunto { get; set; }
        public string TipoTrattamentoIntegrativo { get; set; }
        public string EsclusioneDetrazioni { get; set; }
        public string TipoBonusFiscale { get; set; }
        public string TipoDetrazioneBonusFiscale { get; set; }
        public string TipoLavoratoreEnpals { get; set; }
        public string MatricolaEnpals { get; set; }
        public string QualificaEnpals { get; set; }
        public string TipoRapportoEnpals { get; set; }
    }

    /// <summary>
    /// Codice, Ore and Imponibile are parallel arrays of 10, so index i in each describes the same
    /// entry. Unused entries stay 0. Assigning a new array of another length through a setter
    /// breaks that alignment.
    /// </summary>
    public class DatiInail
    {
        public int Matricola { get; set; }
        public int[] Codice { get; set; } = new int[10];
        public int[] Ore { get; set; } = new int[10];
        public int[] Imponibile { get; set; } = new int[10];
    }

    /// <summary>
    /// Giorni is allocated with 12 entries, all 0 until filled. The setter accepts an array of any
    /// length.
    /// </summary>
    public class DatiDetrazioni
    {
        public int Matricola { get; set; }
        public int[] Giorni { get; set; } = new int[12];
    }

    /// <summary>
    /// Every amount is decimal, so fractional quantities such as 2.5 are kept exactly, unlike the
    /// int arrays in Ratei.
    /// </summary>
    public class DatiFerieRol
    {
        public int Matricola { get; set; }
        public decimal FerieAP { get; set; }
        public decimal RiposiAP { get; set; }
        public decimal FerieMaturate { get; set; }
        public decimal RiposiMaturati { get; set; }
        public decimal FerieGodute { get; set; }
        public decimal RiposiGoduti { get; set; }
    }

    /// <summary>
    /// Holds two separate decimal totals per employee. Nothing derives one from the other.
    /// </summary>
    public class DatiBiennio
    {
        public int Matricola { get; set; }
        public decimal Imponibile2Anni { get; set; }
        public decimal Imponibile1Anni { get; set; }
    }

    /// <summary>
    /// Amounts come in Dovuta/Trattenuta pairs, with int counts for installments due and withheld.
    /// No check keeps the withheld amount or count at or below the due one.
    /// </summary>
    public class DatiAddizionali
    {
        public int Matricola { get; set; }
        public decimal AddRegDovutaAP { get; set; }
        public decimal AddRegTrattenutaAP { get; set; }
        public int AddRegRateDovute { get; set; }
        public int AddRegRateTrattenute { get; set; }
        public decimal AddRegDovutaAC { get; set; }
        public decimal AddRegTrattenutaAC { get; set; }
        public decimal AddComDovutaAP { get; set; }
        public decimal AddComTrattenutaAP { get; set; }
        public int AddComRateDovute { get; set; }
        public int AddComRateTrattenute { get; set; }
        public decimal AddComDovutaAC { get; set; }
        public decimal AddComTrattenutaAC { get; set; }
        public decimal AddAccComDovuta { get; set; }
        public decimal AddAccComTrattenuta { get; set; }
        public int AddAccComRateDovute { get; set; }
        public int AddAccComRateTrattenute { get; set; }
    }

    /// <summary>
    /// Valori is allocated with 20 decimal slots, all 0 until filled. NumeroScatti and DataScatti
    /// are nullable, so null can mean not supplied, whereas a 0 in Valori cannot be told apart from
    /// a real zero.
    /// </summary>
    public class ElementiPaga
    {
        public int Matricola { get; set; }
        public decimal[] Valori { get; set; } = new decimal[20];
        public int? NumeroScatti { get; set; }
        public DateTime? DataScatti { get; set; }
    }

    /// <summary>
    /// Each field is stored independently and defaults to 0. TotaleDetrazioni is not computed from
    /// the four Detrazione fields, so whether it matches their sum depends entirely on whoever
    /// fills the record.
    /// </summary>
    public class StoricoCedolini
    {
        public int Matricola { get; set; }
        public decimal ContributiDipendente { get; set; }
        public decimal Imponibile { get; set; }
        public decimal ImponibileFiscale { get; set; }
        public decimal ImpostaLorda { get; set; }
        public decimal ImpostaPagata { get; set; }
        public decimal ImponibileTFR { get; set; }
        public decimal TotaleDetrazioni { get; set; }
        public decimal DetrazioneDipendente { get; set; }
        public decimal DetrazioneConiuge { get; set; }
        public decimal DetrazioneFigli { get; set; }
        public decimal DetrazioneAltre { get; set; }
        public decimal BonusRecuperato { get; set; }
        public decimal ImponibileArretrati { get; set; }
        public decimal ImpostaArretrati { get; set; }
        public decimal ImponibilePremi { get; set; }
        public decimal ImpostaPremi { get; set; }
        public decimal Preavviso { get; set; }
        public decimal ContributiPreavviso { get; set; }
        public decimal IVSAggiuntivo { get; set; }
        public decimal TrattamentoIntegrativo { get; set; }
        public decimal TrattamentoIntegrativoRecuperato { get; set; }
        public decimal TrattamentoIntegrativoDaRecuperareRate { get; set; }
        public decimal TrattamentoIntegrativoRecuperatoRate { get; set; }
        public decimal BonusFiscale { get; set; }
    }

    /// <summary>
    /// Carries both a fixed Importo and a Percentuale alongside the Modalita string. Nothing in
    /// this class chooses between them; the two switches are plain booleans that default to false.
    /// </summary>
    public class SindacatiCalcolo
    {
        public int Matricola { get; set; }
        public int Codice { get; set; }
        public decimal Importo { get; set; }
        public string Modalita { get; set; }
        public decimal Percentuale { get; set; }
        public bool swElemento1 { get; set; }
        public bool swElemento2 { get; set; }
    }

    /// <summary>
    /// Adds only an employee key to the record inherited from Libreria.Model, so rows of that shape
    /// can be grouped per employee like the other records here.
    /// </summary>
    public class Dati730 : Libreria.Model.rapportilavoro730
    {
        public int Matricola { get; set; }
    }

    /// <summary>
    /// Almost every amount has a Coniuge counterpart, so the two sets are filled and read as pairs.
    /// The municipality and region codes are strings, which keeps any leading zeros.
    /// </summary>
    public class StoricoAssistenza
    {
        public int Matricola { get; set; }
        public decimal AFAccontoIrpefComunale { get; set; }
        public decimal AFAccontoIrpefComunaleConiuge { get; set; }
        public decimal AFCreditoIrpef { get; set; }
        public decimal AFCreditoIrpefComunale { get; set; }
        public decimal AFCreditoIrpefComunaleConiuge { get; set; }
        public decimal AFCreditoIrpefConiuge { get; set; }
        public decimal AFCreditoIrpefRegionale { get; set; }
        public decimal AFCreditoIrpefRegionaleConiuge { get; set; }
        public decimal AFImpostaSostitutiva { get; set; }
        public decimal AFImpostaSostitutivaConiuge { get; set; }
        public decimal AFInteressi { get; set; }
        public decimal AFIrpef { get; set; }
        public decimal AFIrpefConiuge { get; set; }
        public decimal AFIrpefAcconto1 { get; set; }
        public decimal AFIrpefAcconto1Coniuge { get; set; }
        public decimal AFIrpefAcconto2 { get; set; }
        public decimal AFIrpefAcconto2Coniuge { get; set; }
        public decimal AFIrpefComunale { get; set; }
        public decimal AFIrpefComunaleConiuge { get; set; }
        public decimal AFIrpefRegionale { get; set; }
        public decimal AFIrpefRegionaleConiuge { get; set; }
        public decimal AFTassazioneSeparata { get; set; }
        public decimal AFTassazioneSeparataConiuge { get; set; }
        public string CodiceComune { get; set; }
        public string CodiceRegione { get; set; }
        public string CodiceComuneConiuge { get; set; }
        public string CodiceRegioneConiuge { get; set; }
    }

    /// <summary>
    /// Follows the same pairing as StoricoAssistenza, with each amount matched by a Coniuge field,
    /// all defaulting to 0.
    /// </summary>
    public class StoricoCedolare
    {
        public int Matricola { get; set; }
        public decimal AFCedolareSecca { get; set; }
        public decimal AFCedolareSeccaAcconto1 { get; set; }
        public decimal AFCedolareSeccaAcconto1Coniuge { get; set; }
        public decimal AFCedolareSeccaAcconto2 { get; set; }
        public decimal AFCedolareSeccaAcconto2Coniuge { get; set; }
        public decimal AFCedolareSeccaConiuge { get; set; }
        public decimal AFCreditoCedolareSecca { get; set; }
        public decimal AFCreditoCedolareSeccaConiuge { get; set; }
    }

    /// <summary>
    /// Holds ten fixed family-member slots. Slot n consists of CodiceFiscale0n, Percentuale0n (12
    /// ints) and Parentela0n. An unused slot has a null code and an all-zero array, and an eleventh
    /// member would need new properties.
    /// </summary>
    public class Familiari
    {
        public int Matricola { get; set; }
        public string CodiceFiscale01 { get; set; }
        public int[] Percentuale01 { get; set; } = new int[12];
        public string CodiceFiscale02 { get; set; }
        public int[] Percentuale02 { get; set; } = new int[12];
        public string CodiceFiscale03 { get; set; }
        public int[] Percentuale03 { get; set; } = new int[12];
        public string CodiceFiscale04 { get; set; }
        public int[] Percentuale04 { get; set; } = new int[12];
        public string CodiceFiscale05 { get; set; }
        public int[] Percentuale05 { get; set; } = new int[12];
        public string CodiceFiscale06 { get; set; }
        public int[] Percentuale06 { get; set; } = new int[12];
        public string CodiceFiscale07 { get; set; }
        public int[] Percentuale07 { get; set; } = new int[12];
        public string CodiceFiscale08 { get; set; }
        public int[] Percentuale08 { get; set; } = new int[12];
        public string CodiceFiscale09 { get; set; }
        public int[] Percentuale09 { get; set; } = new int[12];
        public string CodiceFiscale10 { get; set; }
        public int[] Percentuale10 { get; set; } = new int[12];
        public string Parentela01 { get; set; }
        public string Parentela02 { get; set; }
        public string Parentela03 { get; set; }
        public string Parentela04 { get; set; }
        public string Parentela05 { get; set; }
        public string Parentela06 { get; set; }
        public string Parentela07 { get; set; }
        public string Parentela08 { get; set; }
        public string Parentela09 { get; set; }
        public string Parentela10 { get; set; }
    }

    /// <summary>
    /// The dates TipoScelta, DataRicezione and DataIscrizionePrevObbl are strings with no parsing.
    /// The MesiAbbattimento fields are int while the matching MesiAnzianita fields are decimal, so
    /// only the latter can hold part-months.
    /// </summary>
    public class DatiTFR
    {
        public int Matricola { get; set; }
        public string TipoScelta { get; set; }
        public string DataRicezione { get; set; }
        public string DataIscrizionePrevObbl { get; set; }
        public string TipoIscrizioneFondo { get; set; }
        public decimal AccantonamentoComplessivoAl2000 { get; set; }
        public decimal MesiAnzianitaAl2000 { get; set; }
        public int MesiAbbattimento { get; set; }
        public decimal MesiAnzianitaPTAl2000 { get; set; }
        public int MesiAbbattimentoPT { get; set; }
        public decimal AccantonamentoFondiAl2000 { get; set; }
        public decimal AnticipiAP { get; set; }
        public decimal ImpostaAnticipiAP { get; set; }
        public decimal AccontiAP { get; set; }
        public decimal ImpostaAccontiAP { get; set; }
        public decimal AccantonamentoTesoreriaAP { get; set; }
        public decimal AnzianitaPTDal2001 { get; set; }
        public decimal AnzianitaMesiUtiliPTDal2001 { get; set; }
        public decimal AccantonamentoComplessivoDal2001 { get; set; }
        public decimal FondiDal2001 { get; set; }
        public decimal RivalutazioneDal2001 { get; set; }
        public decimal AccantonamentoComplessivoDal2007 { get; set; }
        public decimal FondiDal2007 { get; set; }
        public decimal AccantonamentoComplessivoAC { get; set; }
        public decimal FondiAC { get; set; }
        public decimal RivalutazioneAC { get; set; }
        public decimal ImpostaSostitutivaAC { get; set; }
        public decimal AnticipiAC { get; set; }
        public decimal ImpostaAnticipiAC { get; set; }
        public decimal AccontiAC { get; set; }
        public decimal ImpostaAccontiAC { get; set; }
        public decimal Anzianita { get; set; }
        public decimal AnzianitaMesi { get; set; }
    }

    /// <summary>
    /// Four parallel arrays of 12, where index i of Maturato, Fondi, Tesoreria and Ditta belong
    /// together. Each array is allocated when the object is built.
    /// </summary>
    public class MaturatoTFR
    {
        public int Matricola { get; set; }
        public decimal[] Maturato { get; set; } = new decimal[12];
        public decimal[] Fondi { get; set; } = new decimal[12];
        public decimal[] Tesoreria { get; set; } = new decimal[12];
        public decimal[] Ditta { get; set; } = new decimal[12];
    }

    /// <summary>
    /// Two parallel arrays of 12 decimals that share indexes with each other.
    /// </summary>
    public class AnticipiTFR
    {
        public int Matricola { get; set; }
        public decimal[] Anticipi { get; set; } = new decimal[12];
        public decimal[] Tesoreria { get; set; } = new decimal[12];
    }

    /// <summary>
    /// MeseAnticipi and MeseLiquidazione are plain ints that default to 0, with no range check. The
    /// amounts are independent decimals, and no net figure is computed here.
    /// </summary>
    public class LiquidatoTFR
    {
        public int Matricola { get; set; }
        public int MeseAnticipi { get; set; }
        public int MeseLiquidazione { get; set; }
        public decimal TFRLiquidato2000 { get; set; }
        public decimal Abbattimento { get; set; }
        public decimal ImpostaComplessiva { get; set; }
        public decimal ImpostaPagata { get; set; }
        public decimal Riduzione { get; set; }
        public decimal TFRLiquidato2001 { get; set; }
        public decimal ImpostaNetta { get; set; }
        public decimal RivalutazioneNetta { get; set; }
        public decimal RecuperoTesoreria { get; set; }
        public decimal Rivalutazione { get; set; }
        public decimal ImpostaSostitutiva { get; set; }
        public decimal RivalutazioneTesoreria { get; set; }
        public decimal ImpostaSostitutivaTesoreria { get; set; }
    }

    /// <summary>
    /// Five parallel int arrays of 12. Being ints, they cannot hold fractional values; a value like
    /// 1.5 would have to be scaled or rounded by the producer.
    /// </summary>
    public class Ratei
    {
        public int Matricola { get; set; }
        public int[] Ferie { get; set; } = new int[12];
        public int[] ExFestivita { get; set; } = new int[12];
        public int[] ROL { get; set; } = new int[12];
        public int[] Tredicesime { get; set; } = new int[12];
        public int[] Quattordicesime { get; set; } = new int[12];
    }

    /// <summary>
    /// Keyed by Codice instead of an employee number. Every field, including the dates and CAP, is
    /// a string, so postal codes keep their leading zeros and dates stay in the producer's format.
    /// </summary>
    public class Cantieri
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string CodiceCompleto { get; set; }
        public string CodiceIdentificativo { get; set; }
        public string DataInizio { get; set; }
        public string TipoCommessa { get; set; }
        public string TipoLavoro { get; set; }
        public string AlterazioneProvincia { get; set; }
        public string TipoVia { get; set; }
        public string Indirizzo { get; set; }
        public string Civico { get; set; }
        public string Comune { get; set; }
        public string Provincia { get; set; }
        public string CAP { get; set; }
        public string CodiceFiscaleAppaltatore { get; set; }
        public string Appaltatore { get; set; }
        public string Attivita { get; set; }
        public string Situazione { get; set; }
        public string Giorno { get; set; }
        public string Trasferta { get; set; }
        public string SubAppalto { get; set; }
        public string Interinale { get; set; }
        public string DataInizioCEAV { get; set; }
        public string DataFineCEAV { get; set; }
        public string CodiceFiscaleCommittente { get; set; }
        public string Committente { get; set; }
        public string TipoViaCommittente { get; set; }
        public string IndirizzoCommittente { get; set; }
        public string CivicoCommittente { get; set; }
        public string ComuneCommittente { get; set; }
        public string CodiceComuneCommittente { get; set; }
        public string ProvinciaCommittente { get; set; }
        public string CAPCommittente { get; set; }
        public string CIPAppalto { get; set; }
        public string DataAppalto { get; set; }
        public string ProtocolloAppalto { get; set; }
    }

    /// <summary>
    /// Keyed by an int Posizione rather than Matricola. It holds four parallel arrays of 12 ints,
    /// all 0 until filled.
    /// </summary>
    public class MediaOccupazione
    {
        public int Posizione { get; set; }
        public int[] MediaAC { get; set; } = new int[12];
        public int[] MediaFisAC { get; set; } = new int[12];
        public int[] MediaAP { get; set; } = new int[12];
        public int[] MediaFisAP { get; set; } = new int[12];
    }

    /// <summary>
    /// Seven parallel arrays of 10 that share indexes, so slot i across all of them describes one
    /// loan. The string arrays start with null elements and the numeric ones with 0, so an empty
    /// slot reads as null text and zero amounts.
    /// </summary>
    public class Prestiti
    {
        public int Matricola { get; set; }
        public string[] Situazione { get; set; } = new string[10];
        public string[] DataInizio { get; set; } = new string[10];
        public decimal[] Importo { get; set; } = new decimal[10];
        public decimal[] QuoteTrattenute { get; set; } = new decimal[10];
        public int[] NumeroRate { get; set; } = new int[10];
        public decimal[] ImportoRata { get; set; } = new decimal[10];
        public string[] Descrizione { get; set; } = new string[10];
    }

    /// <summary>
    /// Most non-string fields are nullable, so null marks a value that was not supplied, unlike the
    /// plain decimals in the other records where 0 is ambiguous.
    /// </summary>
    public class DatiCollocamento
    {
        public int Matricola { get; set; }
        public string TipoDocumentoEC { get; set; }
        public string NumeroDocumentoEC { get; set; }
        public DateTime? ScadenzaPermessoEC { get; set; }
        public string TipoPermessoEC { get; set; }
        public string QuesturaDocumentoEC { get; set; }
        public decimal? Retributivo { get; set; }
        public string Stagionale { get; set; }
        public string Agricolo { get; set; }
        public string Lavorazione { get; set; }
        public int? Giornate { get; set; }
        public string PosizioneINAIL { get; set; }
        public string CodiceCCNLUnilav { get; set; }
        public string CodiceLivelloUnilav { get; set; }
        public string TipologiaContrattoUnilav { get; set; }
        public string CodiceEnteUnilav { get; set; }
        public string LivelloIstruzione { get; set; }
    }

    /// <summary>
    /// Has no access modifier, so it is internal and visible only inside this assembly. Debito,
    /// Credito and Importo are stored independently, and nothing enforces any relation between
    /// them. Matricola is a string here, as in Dipendenti, and the period bounds are strings too.
    /// </summary>
    class TributiTravasi
    {
        public int MeseAnno { get; set; }
        public string Tipo { get; set; }
        public string TipoImporto { get; set; }
        public string Codice { get; set; }
        public int? Ente { get; set; }
        public string SedeRegione { get; set; }
        public string Matricola { get; set; }
        public string PeriodoDa { get; set; }
        public string PeriodoA { get; set; }
        public int? NumeroRata { get; set; }
        public int? NumeroRate { get; set; }
        public decimal Debito { get; set; }
        public decimal Credito { get; set; }
        public decimal Importo { get; set; }
        public DateTime? DataVersamento { get; set; }
    }
}
