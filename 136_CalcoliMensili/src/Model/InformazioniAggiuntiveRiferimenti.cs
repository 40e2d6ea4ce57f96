/*
 * Holds payroll-side records as bindable objects: five classes derived from ZENRELORModel. Each
 * keeps its values in private fields, and each setter stores the value and then passes the
 * property's own name to OnPropertyChanged. There is no equality check, so assigning an unchanged
 * value still reports a change. Records refer to each other mostly through integer keys such as
 * IdCedolini, IdRapportoLavoro and IdSettore, not object references. Rapportilavoroanf is the only
 * class that owns child rows, a collection of Cedolinianf created in its constructor; Contratti
 * carries a Settori object and a Vocipaga list beside its scalar settings. No setter validates,
 * and only Cedolinianf.Ordine derives a value.
 */
using Libreria;


namespace CalcoliMensili.Model
{
    /// <summary>
    /// Contribution lines tied to a record by IdCedolini and to an entity by IdEnte. IdCedolini is
    /// a plain int, so a new instance reads 0 rather than null, while IdEnte may be null. The
    /// amounts come in numbered groups: Imponibile1/2/3 with matching ContributoDipendente and
    /// ContributoAzienda, Agevolazione for groups 1 and 2 only, and NumeroImponibile1/2/3. The
    /// unnumbered Imponibile stands apart, and nothing here keeps it equal to the sum of the
    /// groups.
    /// </summary>
    public class Cedolinienti : ZENRELORModel
    {
        private int id;
        private int idcedolini;
        private string tipo;
        private int? idente;
        private decimal? imponibile;
        private decimal? imponibile1;
        private decimal? imponibile2;
        private decimal? contributodipendente1;
        private decimal? contributodipendente2;
        private decimal? contributoazienda1;
        private decimal? contributoazienda2;
        private decimal? agevolazione1;
        private decimal? agevolazione2;
        private decimal? imponibile3;
        private decimal? contributodipendente3;
        private decimal? contributoazienda3;
        private byte? numeroimponibile1;
        private byte? numeroimponibile2;
        private byte? numeroimponibile3;
        private string codiceF24Ente;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdCedolini { get => idcedolini; set { idcedolini = value; OnPropertyChanged(nameof(IdCedolini)); } }
        /// <summary>
        /// LunghezzaMax(1) is metadata only as far as this class goes: the setter stores any string
        /// unchanged, including null or longer text.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged(nameof(Tipo)); } }
        public int? IdEnte { get => idente; set { idente = value; OnPropertyChanged(nameof(IdEnte)); } }
        /// <summary>
        /// Every amount in this class carries the same CifreIntere(6), CifreDecimali(2) pair. The
        /// setters neither round nor reject any decimal, so whatever the pair means is applied, if
        /// at all, by code that reads the tags.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile { get => imponibile; set { imponibile = value; OnPropertyChanged(nameof(Imponibile)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile1 { get => imponibile1; set { imponibile1 = value; OnPropertyChanged(nameof(Imponibile1)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile2 { get => imponibile2; set { imponibile2 = value; OnPropertyChanged(nameof(Imponibile2)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoDipendente1 { get => contributodipendente1; set { contributodipendente1 = value; OnPropertyChanged(nameof(ContributoDipendente1)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoDipendente2 { get => contributodipendente2; set { contributodipendente2 = value; OnPropertyChanged(nameof(ContributoDipendente2)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoAzienda1 { get => contributoazienda1; set { contributoazienda1 = value; OnPropertyChanged(nameof(ContributoAzienda1)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoAzienda2 { get => contributoazienda2; set { contributoazienda2 = value; OnPropertyChanged(nameof(ContributoAzienda2)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Agevolazione1 { get => agevolazione1; set { agevolazione1 = value; OnPropertyChanged(nameof(Agevolazione1)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Agevolazione2 { get => agevolazione2; set { agevolazione2 = value; OnPropertyChanged(nameof(Agevolazione2)); } }
        /// <summary>
        /// Group 3 is declared after the Agevolazione pair and has no Agevolazione3 counterpart.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile3 { get => imponibile3; set { imponibile3 = value; OnPropertyChanged(nameof(Imponibile3)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoDipendente3 { get => contributodipendente3; set { contributodipendente3 = value; OnPropertyChanged(nameof(ContributoDipendente3)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoAzienda3 { get => contributoazienda3; set { contributoazienda3 = value; OnPropertyChanged(nameof(ContributoAzienda3)); } }
        /// <summary>
        /// NumeroImponibile1 to 3 are untagged nullable bytes. An int needs an explicit cast to
        /// reach them, and in an unchecked context that cast wraps, so (byte)300 stores 44.
        /// </summary>
        public byte? NumeroImponibile1 { get => numeroimponibile1; set { numeroimponibile1 = value; OnPropertyChanged(nameof(NumeroImponibile1)); } }
        public byte? NumeroImponibile2 { get => numeroimponibile2; set { numeroimponibile2 = value; OnPropertyChanged(nameof(NumeroImponibile2)); } }
        public byte? NumeroImponibile3 { get => numeroimponibile3; set { numeroimponibile3 = value; OnPropertyChanged(nameof(NumeroImponibile3)); } }
        /// <summary>
        /// CodiceF24Ente has no length tag, unlike Tipo, and is independent of IdEnte; setting one
        /// leaves the other untouched.
        /// </summary>
        public string CodiceF24Ente { get => codiceF24Ente; set { codiceF24Ente = value; OnPropertyChanged(nameof(CodiceF24Ente)); } }

        /// <summary>
        /// swGestito is an auto-property with no backing field and no call to OnPropertyChanged, so
        /// bindings are not told when it flips; it starts as false.
        /// </summary>
        public bool swGestito { get; set; }
    }


    /// <summary>
    /// A flat set of figures tied to a record by IdCedolini, which is nullable here, unlike in
    /// Cedolinienti, so an instance can exist with no link at all. The class only stores values:
    /// ImponibileTotale, Imponibile2000 and Imponibile2001, or RivalutazioneAnnoLorda and
    /// RivalutazioneAnnoNetta, are never derived from one another here, so whoever fills them must
    /// keep them consistent.
    /// </summary>
    public class Cedolinitfr : ZENRELORModel
    {
        private int id;
        private int? idcedolini;
        private decimal? tfrerogato;
        private decimal? anticipazioni;
        private decimal? acconti;
        private decimal? altreindennita;
        private decimal? incentivoesodo;
        private int? mesitotali;
        private int? mesi2000totali;
        private int? mesi2000tempoparziale;
        private int? percentuale2000tempoparziale;
        private int? mesi2001totali;
        private int? mesi2001tempoparziale;
        private int? percentuale2001tempoparziale;
        private decimal? accantonamento2000;
        private decimal? accantonamentoannoprecedente;
        private decimal? anticipiannocorrente;
        private decimal? fondiannoprecedente;
        private decimal? fondiannocorrente;
        private decimal? rivalutazioneannolorda;
        private decimal? impostasostitutiva;
        private decimal? rivalutazioneannonetta;
        private decimal? rivalutazionetotalenetta;
        private decimal? accantonamentoannocorrente;
        private decimal? accantonamentoannoazienda;
        private decimal? abbattimento;
        private decimal? imponibiletotale;
        private decimal? imponibile2000;
        private decimal? imponibile2001;
        private decimal? redditoriferimento;
        private decimal? contributoivsfondo;
        private decimal? accantonamentonettofondo;
        private decimal? detrazionestagionali;
        private decimal? detrazione;
        private decimal? ritenuteanticipiannoprecedente;
        private decimal? ritenuteanticipiannocorrente;
        private decimal? anticipiannoprecedente;
        /// <summary>
        /// Id is a plain int that starts at 0; every other member is nullable, so null, not 0,
        /// marks a figure that was never set.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int? IdCedolini { get => idcedolini; set { idcedolini = value; OnPropertyChanged(nameof(IdCedolini)); } }
        /// <summary>
        /// The amounts below share one CifreIntere(6), CifreDecimali(2) tag pair, and their setters
        /// store any decimal as given, without rounding.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? TfrErogato { get => tfrerogato; set { tfrerogato = value; OnPropertyChanged(nameof(TfrErogato)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Anticipazioni { get => anticipazioni; set { anticipazioni = value; OnPropertyChanged(nameof(Anticipazioni)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Acconti { get => acconti; set { acconti = value; OnPropertyChanged(nameof(Acconti)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AltreIndennita { get => altreindennita; set { altreindennita = value; OnPropertyChanged(nameof(AltreIndennita)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? IncentivoEsodo { get => incentivoesodo; set { incentivoesodo = value; OnPropertyChanged(nameof(IncentivoEsodo)); } }
        /// <summary>
        /// Month counts and the two Percentuale fields are untagged nullable ints, so a percentage
        /// holds a whole number such as 50, never 50.5. No setter bounds it to 0 through 100 or
        /// checks that part-time months stay within the total months.
        /// </summary>
        public int? MesiTotali { get => mesitotali; set { mesitotali = value; OnPropertyChanged(nameof(MesiTotali)); } }
        public int? Mesi2000Totali { get => mesi2000totali; set { mesi2000totali = value; OnPropertyChanged(nameof(Mesi2000Totali)); } }
        public int? Mesi2000TempoParziale { get => mesi2000tempoparziale; set { mesi2000tempoparziale = value; OnPropertyChanged(nameof(Mesi2000TempoParziale)); } }
        public int? Percentuale2000TempoParziale { get => percentuale2000tempoparziale; set { percentuale2000tempoparziale = value; OnPropertyChanged(nameof(Percentuale2000TempoParziale)); } }
        public int? Mesi2001Totali { get => mesi2001totali; set { mesi2001totali = value; OnPropertyChanged(nameof(Mesi2001Totali)); } }
        public int? Mesi2001TempoParziale { get => mesi2001tempoparziale; set { mesi2001tempoparziale = value; OnPropertyChanged(nameof(Mesi2001TempoParziale)); } }
        public int? Percentuale2001TempoParziale { get => percentuale2001tempoparziale; set { percentuale2001tempoparziale = value; OnPropertyChanged(nameof(Percentuale2001TempoParziale)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Accantonamento2000 { get => accantonamento2000; set { accantonamento2000 = value; OnPropertyChanged(nameof(Accantonamento2000)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AccantonamentoAnnoPrecedente { get => accantonamentoannoprecedente; set { accantonamentoannoprecedente = value; OnPropertyChanged(nameof(AccantonamentoAnnoPrecedente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AnticipiAnnoCorrente { get => anticipiannocorrente; set { anticipiannocorrente = value; OnPropertyChanged(nameof(AnticipiAnnoCorrente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? FondiAnnoPrecedente { get => fondiannoprecedente; set { fondiannoprecedente = value; OnPropertyChanged(nameof(FondiAnnoPrecedente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? FondiAnnoCorrente { get => fondiannocorrente; set { fondiannocorrente = value; OnPropertyChanged(nameof(FondiAnnoCorrente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RivalutazioneAnnoLorda { get => rivalutazioneannolorda; set { rivalutazioneannolorda = value; OnPropertyChanged(nameof(RivalutazioneAnnoLorda)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImpostaSostitutiva { get => impostasostitutiva; set { impostasostitutiva = value; OnPropertyChanged(nameof(ImpostaSostitutiva)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RivalutazioneAnnoNetta { get => rivalutazioneannonetta; set { rivalutazioneannonetta = value; OnPropertyChanged(nameof(RivalutazioneAnnoNetta)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RivalutazioneTotaleNetta { get => rivalutazionetotalenetta; set { rivalutazionetotalenetta = value; OnPropertyChanged(nameof(RivalutazioneTotaleNetta)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AccantonamentoAnnoCorrente { get => accantonamentoannocorrente; set { accantonamentoannocorrente = value; OnPropertyChanged(nameof(AccantonamentoAnnoCorrente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AccantonamentoAnnoAzienda { get => accantonamentoannoazienda; set { accantonamentoannoazienda = value; OnPropertyChanged(nameof(AccantonamentoAnnoAzienda)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Abbattimento { get => abbattimento; set { abbattimento = value; OnPropertyChanged(nameof(Abbattimento)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImponibileTotale { get => imponibiletotale; set { imponibiletotale = value; OnPropertyChanged(nameof(ImponibileTotale)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile2000 { get => imponibile2000; set { imponibile2000 = value; OnPropertyChanged(nameof(Imponibile2000)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile2001 { get => imponibile2001; set { imponibile2001 = value; OnPropertyChanged(nameof(Imponibile2001)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RedditoRiferimento { get => redditoriferimento; set { redditoriferimento = value; OnPropertyChanged(nameof(RedditoRiferimento)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContributoIvsFondo { get => contributoivsfondo; set { contributoivsfondo = value; OnPropertyChanged(nameof(ContributoIvsFondo)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AccantonamentoNettoFondo { get => accantonamentonettofondo; set { accantonamentonettofondo = value; OnPropertyChanged(nameof(AccantonamentoNettoFondo)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? DetrazioneStagionali { get => detrazionestagionali; set { detrazionestagionali = value; OnPropertyChanged(nameof(DetrazioneStagionali)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Detrazione { get => detrazione; set { detrazione = value; OnPropertyChanged(nameof(Detrazione)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RitenuteAnticipiAnnoPrecedente { get => ritenuteanticipiannoprecedente; set { ritenuteanticipiannoprecedente = value; OnPropertyChanged(nameof(RitenuteAnticipiAnnoPrecedente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? RitenuteAnticipiAnnoCorrente { get => ritenuteanticipiannocorrente; set { ritenuteanticipiannocorrente = value; OnPropertyChanged(nameof(RitenuteAnticipiAnnoCorrente)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? AnticipiAnnoPrecedente { get => anticipiannoprecedente; set { anticipiannoprecedente = value; OnPropertyChanged(nameof(AnticipiAnnoPrecedente)); } }
    }


    /// <summary>
    /// One family-allowance request for an employment relationship, valid from MeseInizio to
    /// MeseFine. ListaValori holds bridator monthly values.
    /// </summary>
    public class Rapportilavoroanf : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdRapportoLavoro is nullable, so a request can exist before this key is assigned.
        /// </summary>
        private int? idrapportolavoro;
        private string codicefiscalerichiedente;
        /// <summary>
        /// MeseInizio and MeseFine are non-nullable ints starting at 0. No setter checks that
        /// MeseInizio is not after MeseFine or that either value falls in any month range.
        /// </summary>
        private int meseinizio;
        private int mesefine;
        /// <summary>
        /// Importo is non-nullable and defaults to 0, while ImportoDL79 may be null. Both are
        /// stored independently, and neither is summed from ListaValori.
        /// </summary>
        private decimal importo;
        private decimal? importodl79;
        private System.Collections.ObjectModel.ObservableCollection<Cedolinianf> listavalori;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int? IdRapportoLavoro { get => idrapportolavoro; set { idrapportolavoro = value; OnPropertyChanged(nameof(IdRapportoLavoro)); } }
        [LunghezzaMax(16)]
        public string CodiceFiscaleRichiedente { get => codicefiscalerichiedente; set { codicefiscalerichiedente = value; OnPropertyChanged(nameof(CodiceFiscaleRichiedente)); } }
        public int MeseInizio { get => meseinizio; set { meseinizio = value; OnPropertyChanged(nameof(MeseInizio)); } }
        public int MeseFine { get => mesefine; set { mesefine = value; OnPropertyChanged(nameof(MeseFine)); } }
        /// <summary>
        /// Importo and ImportoDL79 here and in Cedolinianf use CifreIntere(4), narrower than the 6
        /// used for amounts in Cedolinienti and Cedolinitfr.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Importo { get => importo; set { importo = value; OnPropertyChanged(nameof(Importo)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoDL79 { get => importodl79; set { importodl79 = value; OnPropertyChanged(nameof(ImportoDL79)); } }


        public Rapportilavoroanf()
        {
            // Assigning the field directly instead of going through ListaValori calls no
            // OnPropertyChanged during construction. It also means a new instance never starts
            // with a null collection, though callers can still set ListaValori to null later.
            listavalori = new System.Collections.ObjectModel.ObservableCollection<Cedolinianf>();

        }
        /// <summary>
        /// Replacing the whole collection passes ListaValori to OnPropertyChanged, but adding or
        /// removing items does not; those changes surface only through the ObservableCollection's
        /// own CollectionChanged event. Items added here do not get Testata or IdRapportilavoroanf
        /// set automatically.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Cedolinianf> ListaValori { get => listavalori; set { listavalori = value; OnPropertyChanged(nameof(ListaValori)); } }
    }

    /// <summary>
    /// A single monthly value belonging to a Rapportilavoroanf, linked both by the integer
    /// IdRapportilavoroanf and by the Testata reference. Nothing here keeps those two in step, so
    /// both must be updated together. IdCedolini is nullable, so a row can exist without any record
    /// key.
    /// </summary>
    public class Cedolinianf : ZENRELORModel
    {
        private int id;
        private int idrapportilavoroanf;
        private string tipo;
        /// <summary>
        /// Mese and Giorni are plain ints defaulting to 0 with no range check, so the setters
        /// accept negative or out-of-range values.
        /// </summary>
        private int mese;
        private int giorni;
        private decimal importo;
        private int? idcedolini;
        private bool? swcovidfis;
        /// <summary>
        /// ImportoDL79 has the same type and tags as the parent's field of that name, but the two
        /// are not linked: a row's value is neither copied from Testata nor summed into it.
        /// </summary>
        private decimal? importodl79;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdRapportilavoroanf { get => idrapportilavoroanf; set { idrapportilavoroanf = value; OnPropertyChanged(nameof(IdRapportilavoroanf)); } }
        [LunghezzaMax(1)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged(nameof(Tipo)); } }
        public int Mese { get => mese; set { mese = value; OnPropertyChanged(nameof(Mese)); } }
        public int Giorni { get => giorni; set { giorni = value; OnPropertyChanged(nameof(Giorni)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Importo { get => importo; set { importo = value; OnPropertyChanged(nameof(Importo)); } }
        public int? IdCedolini { get => idcedolini; set { idcedolini = value; OnPropertyChanged(nameof(IdCedolini)); } }
        /// <summary>
        /// swCovidFis has three states. A test written as == true treats null and false alike,
        /// while != false treats null like true.
        /// </summary>
        public bool? swCovidFis { get => swcovidfis; set { swcovidfis = value; OnPropertyChanged(nameof(swCovidFis)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? ImportoDL79 { get => importodl79; set { importodl79 = value; OnPropertyChanged(nameof(ImportoDL79)); } }
        /// <summary>
        /// Testata has no backing field and no notification, so a view bound to it does not refresh
        /// when it is reassigned. It is null until set, and nothing sets it when the row is added
        /// to a ListaValori.
        /// </summary>
        public Rapportilavoroanf Testata { get; set; }
        /// <summary>
        /// Ordine is computed from Tipo and has no setter. Changing Tipo raises a notification for
        /// Tipo only, not for Ordine, so a view bound to Ordine does not refresh on bridator own.
        /// </summary>
        public int Ordine
        {
            get
            {
                // The comparison is ordinal and case-sensitive: Tipo "C" gives 1, while "c", "C "
                // with a trailing space, "A" or null all give 2. Sorting ascending by Ordine
                // therefore puts exact "C" rows first.
                if (Tipo == "C") return 1; else return 2;
            }
        }
    }

    /// <summary>
    /// Collective labour contract with bridator divisors, leave allowances and construction-sector
    /// settings.
    /// </summary>
    public class Contratti : ZENRELORModel
    {
        /// <summary>
        /// The empty constructor leaves ListaVocipaga null and every other field at bridator default.
        /// </summary>
        public Contratti()
        {
        }

        private int id;
        private int codice;
        private string descrizione;
        private int idsettore;
        private byte? numeromensilita;
        private decimal? divisoreorario;
        private decimal? divisoregiornaliero;
        private decimal? oresettimanali;
        private short? oreferie;
        private short? oreexfestivita;
        private short? orepermessi;
        private decimal? giorniferie;
        private decimal? giorniexfestivita;
        private decimal? giornipermessi;
        private bool? swpermessimeseintero;
        private bool? swriproporzionamentoferie;
        private bool swedilizia;
        private bool? swautomatismoedilizia;
        private string tipoedilizia;
        private string codiceccnl;
        private string codicecnel;
        /// <summary>
        /// settore holds a Settori object alongside the integer idsettore. The two are independent,
        /// so setting Settore does not update IdSettore, and setting IdSettore does not update
        /// Settore.
        /// </summary>
        private Settori settore;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        /// <summary>
        /// Codice is a non-nullable int separate from Id, and nothing here checks that it is
        /// unique.
        /// </summary>
        public int Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public int IdSettore { get => idsettore; set { idsettore = value; OnPropertyChanged(nameof(IdSettore)); } }
        /// <summary>
        /// NumeroMensilita is a nullable byte, so an unset value is null and stays distinct from an
        /// explicit 0.
        /// </summary>
        public byte? NumeroMensilita { get => numeromensilita; set { numeromensilita = value; OnPropertyChanged(nameof(NumeroMensilita)); } }
        /// <summary>
        /// DivisoreOrario is tagged (3,2), while DivisoreGiornaliero, OreSettimanali and the Giorni
        /// fields are tagged (2,2). None of these setters rejects zero, negative or null values.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? DivisoreOrario { get => divisoreorario; set { divisoreorario = value; OnPropertyChanged(nameof(DivisoreOrario)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? DivisoreGiornaliero { get => divisoregiornaliero; set { divisoregiornaliero = value; OnPropertyChanged(nameof(DivisoreGiornaliero)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? OreSettimanali { get => oresettimanali; set { oresettimanali = value; OnPropertyChanged(nameof(OreSettimanali)); } }
        /// <summary>
        /// Allowances exist in two units here. OreFerie, OreExFestivita and OrePermessi are
        /// nullable shorts holding whole numbers, while Giorniferie, GiorniExFestivita and
        /// GiorniPermessi are nullable decimals that allow fractions such as 0.5. Neither set is
        /// converted into the other in this class.
        /// </summary>
        public short? OreFerie { get => oreferie; set { oreferie = value; OnPropertyChanged(nameof(OreFerie)); } }
        public short? OreExFestivita { get => oreexfestivita; set { oreexfestivita = value; OnPropertyChanged(nameof(OreExFestivita)); } }
        public short? OrePermessi { get => orepermessi; set { orepermessi = value; OnPropertyChanged(nameof(OrePermessi)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? Giorniferie { get => giorniferie; set { giorniferie = value; OnPropertyChanged(nameof(Giorniferie)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? GiorniExFestivita { get => giorniexfestivita; set { giorniexfestivita = value; OnPropertyChanged(nameof(GiorniExFestivita)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? GiorniPermessi { get => giornipermessi; set { giornipermessi = value; OnPropertyChanged(nameof(GiorniPermessi)); } }
        /// <summary>
        /// The flags differ in nullability: swPermessiMeseIntero, swRiproporzionamentoFerie and
        /// swAutomatismoEdilizia are bool? and can be null, while swEdilizia is a plain bool
        /// defaulting to false.
        /// </summary>
        public bool? swPermessiMeseIntero { get => swpermessimeseintero; set { swpermessimeseintero = value; OnPropertyChanged(nameof(swPermessiMeseIntero)); } }
        public bool? swRiproporzionamentoFerie { get => swriproporzionamentoferie; set { swriproporzionamentoferie = value; OnPropertyChanged(nameof(swRiproporzionamentoFerie)); } }
        public bool swEdilizia { get => swedilizia; set { swedilizia = value; OnPropertyChanged(nameof(swEdilizia)); } }
        public bool? swAutomatismoEdilizia { get => swautomatismoedilizia; set { swautomatismoedilizia = value; OnPropertyChanged(nameof(swAutomatismoEdilizia)); } }
        /// <summary>
        /// TipoEdilizia is not tied to swEdilizia, so a contract can hold a TipoEdilizia while
        /// swEdilizia is false.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoEdilizia { get => tipoedilizia; set { tipoedilizia = value; OnPropertyChanged(nameof(TipoEdilizia)); } }
        /// <summary>
        /// Codiceccnl and CodiceCNEL carry no length tags, unlike Descrizione and TipoEdilizia.
        /// </summary>
        public string Codiceccnl { get => codiceccnl; set { codiceccnl = value; OnPropertyChanged(nameof(Codiceccnl)); } }
        public string CodiceCNEL { get => codicecnel; set { codicecnel = value; OnPropertyChanged(nameof(CodiceCNEL)); } }
        public Settori Settore { get => settore; set { settore = value; OnPropertyChanged(nameof(Settore)); } }

        /// <summary>
        /// ListaVocipaga is a plain auto-property, so replacing it calls no OnPropertyChanged.
        /// Unlike ListaValori in Rapportilavoroanf, callers must create the collection themselves
        /// before adding items.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Vocipaga> ListaVocipaga { get; set; }

        /// <summary>
        /// CodiceUniemensRS is another auto-property outside the backing-field pattern, so bindings
        /// are not told when it changes.
        /// </summary>
        public string CodiceUniemensRS { get; set; }
    }
}
