/*
 * Keeps one detail row as a bindable object. Eighty private fields back public properties, and
 * each setter writes its field and then calls OnPropertyChanged, inherited from ZENRELORModel,
 * with a literal that matches the property name. The only computed value is Imponibile, which the
 * private ricalcolaimponible writes from three other amounts whenever one of their setters runs.
 * Callers need no call order for the arithmetic, but whichever is assigned last, Imponibile or one
 * of its inputs, decides the stored Imponibile. Several properties carry LunghezzaMax, CifreIntere
 * or CifreDecimali attributes with differing arguments, and the class itself never reads them.
 */
using Libreria;
using System;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// One detail row of the annual return, tied to bridator header by IdTestata and ordered by Rigo.
    /// Every property setter stores the value and then raises PropertyChanged with the property's
    /// own name, so bindings follow each edit. The setters of AmmontareLordo, SommeNonSoggette and
    /// AltreNonSoggette also recalculate Imponibile. The three therefore stay linked, and the
    /// derived amount cannot fall out of step with them through those setters.
    /// </summary>
    public class Ladettaglio770 : ZENRELORModel
    {
        /// <summary>
        /// Within this class each field is touched only by its own property, and ricalcolaimponible
        /// also reads its inputs through the getters. The nullable types let a row leave a value
        /// unset instead of holding zero or false.
        /// </summary>
        private int id;
        private int idtestata;
        private short rigo;
        private string causale;
        private Nullable<bool> swanticipazione;
        private Nullable<decimal> ammontarelordo;
        private Nullable<decimal> sommenonsoggette;
        private Nullable<short> codice;
        private Nullable<decimal> altrenonsoggette;
        /// <summary>
        /// Holds the derived amount. Besides its own setter, only ricalcolaimponible writes it, and
        /// it does so through the Imponibile property, so the notification is still raised.
        /// </summary>
        private Nullable<decimal> imponibile;
        private Nullable<decimal> ritenuteacconto;
        private Nullable<decimal> ritenuteimposta;
        private Nullable<decimal> ritenutesospese;
        private Nullable<decimal> addizionaleregionaleacconto;
        private Nullable<decimal> addizionaleregionaleimposta;
        private Nullable<decimal> addizionaleregionalesospesa;
        private Nullable<decimal> imponibileanniprecedenti;
        private Nullable<decimal> ritenuteanniprecedenti;
        private Nullable<decimal> contributisoggettoerogante;
        private Nullable<decimal> contributipercipiente;
        private Nullable<decimal> speserimborsate;
        private Nullable<decimal> ritenuterimborsate;
        private Nullable<decimal> sommeprefallimento;
        private Nullable<decimal> sommecuratore;
        private string causalealtro;
        private string codicefiscalealtro;
        /// <summary>
        /// The fields ending in Altro mirror names of the main amount fields, such as CausaleAltro,
        /// ImponibileAltro and RitenuteAccontoAltro, and are stored independently. ImponibileAltro
        /// in particular is never recalculated, unlike Imponibile.
        /// </summary>
        private Nullable<decimal> imponibilealtro;
        private Nullable<decimal> ritenuteaccontoaltro;
        private Nullable<decimal> ritenuteimpostaaltro;
        private Nullable<decimal> ritenutesospesealtro;
        private Nullable<decimal> addizionaleregionaleaccontoaltro;
        private Nullable<decimal> addizionaleregionaleimpostaaltro;
        private Nullable<decimal> addizionaleregionalesospesaaltro;
        private Nullable<int> anno;
        private string codicef24;
        private Nullable<int> idestinto;
        private Nullable<bool> swimportato;
        private Nullable<decimal> addizionalecomunaleacconto;
        private Nullable<decimal> addizionalecomunaleimposta;
        private Nullable<decimal> addizionalecomunalesospesa;
        private Nullable<decimal> addizionalecomunaleaccontoaltro;
        private Nullable<decimal> addizionalecomunaleimpostaaltro;
        private Nullable<decimal> addizionalecomunalesospesaaltro;
        private string ente;
        private string codiceazienda;
        private string categoria;
        private Nullable<decimal> imponibileprevidenziale;
        private Nullable<decimal> contributidovuti;
        private Nullable<decimal> contributitrattenuti;
        private Nullable<decimal> contributiversati;
        private Nullable<bool> swaltricontributi;
        private Nullable<decimal> importoaltricontributi;
        private string operazionistraordinariecodicefiscale;
        /// <summary>
        /// Debitore1 and Debitore2 are two parallel groups of the same four values, with
        /// NonTassateDebitore1 and NonTassateDebitore2 declared further down. Changing one group
        /// does not touch the other.
        /// </summary>
        private string codicefiscaledebitore1;
        private Nullable<decimal> sommedebitore1;
        private Nullable<decimal> ritenutedebitore1;
        private Nullable<bool> swnonoperatedebitore1;
        private string codicefiscaledebitore2;
        private Nullable<decimal> sommedebitore2;
        private Nullable<decimal> ritenutedebitore2;
        private Nullable<bool> swnonoperatedebitore2;
        /// <summary>
        /// The Esproprio and Interessi values come in pairs with suffixes 1 and 2, matching the two
        /// debtor groups by numbering only. Nothing in this class links them.
        /// </summary>
        private Nullable<decimal> espropriosomme1;
        private Nullable<decimal> esproprioritenute1;
        private Nullable<decimal> interessisomme1;
        private Nullable<decimal> interessiritenute1;
        private Nullable<decimal> espropriosomme2;
        private Nullable<decimal> esproprioritenute2;
        private Nullable<decimal> interessisomme2;
        private Nullable<decimal> interessiritenute2;
        private string codicefiscaleente;
        private string denominazioneente;
        private string codicefiscale1;
        private string codicefiscale2;
        private string codicefiscale3;
        private Nullable<decimal> contributiprevidenzialipercipiente;
        private Nullable<decimal> contributiprevidenzialisoggetto;
        private Nullable<decimal> nontassatedebitore1;
        private Nullable<decimal> nontassatedebitore2;
        private Nullable<decimal> sommerestituite;
        private string tiporapporto;


        /// <summary>
        /// Plain identifier with no validation. Being an int, it is 0 until assigned.
        /// </summary>
        public int Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }
        /// <summary>
        /// Holds the key of the header row. This class neither checks nor derives it, so a row
        /// keeps whatever value the caller assigns.
        /// </summary>
        public int IdTestata
        {
            get { return this.idtestata; }
            set { this.idtestata = value; OnPropertyChanged("IdTestata"); }
        }
        /// <summary>
        /// Being a short, Rigo ranges from -32768 to 32767, and nothing here makes it unique within
        /// one IdTestata.
        /// </summary>
        public short Rigo
        {
            get { return this.rigo; }
            set { this.rigo = value; OnPropertyChanged("Rigo"); }
        }
        /// <summary>
        /// LunghezzaMax(1) is only an attribute. The setter stores any string, including null or a
        /// longer one, so any length check happens wherever the attribute is read.
        /// </summary>
        [LunghezzaMax(1)]
        public string Causale
        {
            get { return this.causale; }
            set { this.causale = value; OnPropertyChanged("Causale"); }
        }
        /// <summary>
        /// Nullable&lt;bool&gt; has three states: true, false and unset. Code that tests this flag
        /// has to handle null apart from false.
        /// </summary>
        public Nullable<bool> swAnticipazione
        {
            get { return this.swanticipazione; }
            set { this.swanticipazione = value; OnPropertyChanged("swAnticipazione"); }
        }
        /// <summary>
        /// The three inputs and Imponibile all carry CifreIntere(6), while the withholding amounts
        /// that follow carry CifreIntere(5).
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> AmmontareLordo
        {
            get { return this.ammontarelordo; }
            set
            {
                // The notification for AmmontareLordo is raised before ricalcolaimponible runs. A
                // listener that reacts within that notification and reads Imponibile therefore
                // sees the value from before this edit, and the Imponibile notification follows
                // right after.
                this.ammontarelordo = value; OnPropertyChanged("AmmontareLordo");
                // The recalculation comes after the field assignment because ricalcolaimponible
                // reads AmmontareLordo through bridator getter. Calling it first would compute
                // Imponibile from the previous gross amount. The recalculation runs on every
                // assignment, even when the new value equals the old one, so Imponibile is
                // rewritten and notified each time.
                ricalcolaimponible();
            }
        }
        /// <summary>
        /// This is the second term subtracted in ricalcolaimponible. With AmmontareLordo 1000 and
        /// AltreNonSoggette 50 already set, assigning 200 here makes Imponibile 1000 - 200 - 50 =
        /// 750.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> SommeNonSoggette
        {
            get { return this.sommenonsoggette; }
            set
            {
                this.sommenonsoggette = value; OnPropertyChanged("SommeNonSoggette");
                // It is called after the field write for the same reason as in AmmontareLordo,
                // because the recalculation reads this value back through the getter.
                ricalcolaimponible();
            }
        }
        /// <summary>
        /// Although declared between two recalculating properties, Codice has no effect on
        /// Imponibile. Its setter only stores and notifies.
        /// </summary>
        public Nullable<short> Codice
        {
            get { return this.codice; }
            set { this.codice = value; OnPropertyChanged("Codice"); }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> AltreNonSoggette
        {
            get { return this.altrenonsoggette; }
            set
            {
                this.altrenonsoggette = value; OnPropertyChanged("AltreNonSoggette");
                // AltreNonSoggette is the third term of the subtraction and triggers the same
                // recalculation. Any new property meant to reduce the taxable amount needs both a
                // term in ricalcolaimponible and this call in bridator setter. Without them Imponibile
                // would ignore it.
                ricalcolaimponible();
            }
        }
        /// <summary>
        /// The public setter lets callers write a value directly. That value lasts only until
        /// AmmontareLordo, SommeNonSoggette or AltreNonSoggette is next assigned, which overwrites
        /// it with the computed difference.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> Imponibile
        {
            get { return this.imponibile; }
            // Raises only its own notification. Unlike the three input setters it does not call
            // ricalcolaimponible, so a write from the recalculation ends here and never loops
            // back.
            set { this.imponibile = value; OnPropertyChanged("Imponibile"); }
        }
        /// <summary>
        /// RitenuteAcconto and the withholding, addition and previous-year amounts that follow are
        /// stored as given. None of them is derived from Imponibile or checked against it.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteAcconto
        {
            get { return this.ritenuteacconto; }
            set { this.ritenuteacconto = value; OnPropertyChanged("RitenuteAcconto"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteImposta
        {
            get { return this.ritenuteimposta; }
            set { this.ritenuteimposta = value; OnPropertyChanged("RitenuteImposta"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteSospese
        {
            get { return this.ritenutesospese; }
            set { this.ritenutesospese = value; OnPropertyChanged("RitenuteSospese"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleAcconto
        {
            get { return this.addizionaleregionaleacconto; }
            set { this.addizionaleregionaleacconto = value; OnPropertyChanged("AddizionaleRegionaleAcconto"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleImposta
        {
            get { return this.addizionaleregionaleimposta; }
            set { this.addizionaleregionaleimposta = value; OnPropertyChanged("AddizionaleRegionaleImposta"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleSospesa
        {
            get { return this.addizionaleregionalesospesa; }
            set { this.addizionaleregionalesospesa = value; OnPropertyChanged("AddizionaleRegionaleSospesa"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImponibileAnniPrecedenti
        {
            get { return this.imponibileanniprecedenti; }
            set { this.imponibileanniprecedenti = value; OnPropertyChanged("ImponibileAnniPrecedenti"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteAnniPrecedenti
        {
            get { return this.ritenuteanniprecedenti; }
            set { this.ritenuteanniprecedenti = value; OnPropertyChanged("RitenuteAnniPrecedenti"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ContributiSoggettoErogante
        {
            get { return this.contributisoggettoerogante; }
            set { this.contributisoggettoerogante = value; OnPropertyChanged("ContributiSoggettoErogante"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ContributiPercipiente
        {
            get { return this.contributipercipiente; }
            set { this.contributipercipiente = value; OnPropertyChanged("ContributiPercipiente"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseRimborsate
        {
            get { return this.speserimborsate; }
            set { this.speserimborsate = value; OnPropertyChanged("SpeseRimborsate"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteRimborsate
        {
            get { return this.ritenuterimborsate; }
            set { this.ritenuterimborsate = value; OnPropertyChanged("RitenuteRimborsate"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> SommePreFallimento
        {
            get { return this.sommeprefallimento; }
            set { this.sommeprefallimento = value; OnPropertyChanged("SommePreFallimento"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> SommeCuratore
        {
            get { return this.sommecuratore; }
            set { this.sommecuratore = value; OnPropertyChanged("SommeCuratore"); }
        }
        /// <summary>
        /// Carries the same single-character attribute as Causale but has its own field. Setting
        /// one never changes the other.
        /// </summary>
        [LunghezzaMax(1)]
        public string CausaleAltro
        {
            get { return this.causalealtro; }
            set { this.causalealtro = value; OnPropertyChanged("CausaleAltro"); }
        }
        /// <summary>
        /// LunghezzaMax(16) applies to this property only. The other properties with CodiceFiscale
        /// in their names further down carry no length attribute.
        /// </summary>
        [LunghezzaMax(16 )]
        public string CodiceFiscaleAltro
        {
            get { return this.codicefiscalealtro; }
            set { this.codicefiscalealtro = value; OnPropertyChanged("CodiceFiscaleAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImponibileAltro
        {
            get { return this.imponibilealtro; }
            set { this.imponibilealtro = value; OnPropertyChanged("ImponibileAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteAccontoAltro
        {
            get { return this.ritenuteaccontoaltro; }
            set { this.ritenuteaccontoaltro = value; OnPropertyChanged("RitenuteAccontoAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteImpostaAltro
        {
            get { return this.ritenuteimpostaaltro; }
            set { this.ritenuteimpostaaltro = value; OnPropertyChanged("RitenuteImpostaAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenuteSospeseAltro
        {
            get { return this.ritenutesospesealtro; }
            set { this.ritenutesospesealtro = value; OnPropertyChanged("RitenuteSospeseAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleAccontoAltro
        {
            get { return this.addizionaleregionaleaccontoaltro; }
            set { this.addizionaleregionaleaccontoaltro = value; OnPropertyChanged("AddizionaleRegionaleAccontoAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleImpostaAltro
        {
            get { return this.addizionaleregionaleimpostaaltro; }
            set { this.addizionaleregionaleimpostaaltro = value; OnPropertyChanged("AddizionaleRegionaleImpostaAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleRegionaleSospesaAltro
        {
            get { return this.addizionaleregionalesospesaaltro; }
            set { this.addizionaleregionalesospesaaltro = value; OnPropertyChanged("AddizionaleRegionaleSospesaAltro"); }
        }
        /// <summary>
        /// Nullable int with no range attribute. Null means no year is set, and any int value is
        /// accepted.
        /// </summary>
        public Nullable<int> Anno
        {
            get { return this.anno; }
            set { this.anno = value; OnPropertyChanged("Anno"); }
        }
        /// <summary>
        /// LunghezzaMax(4) is the same kind of attribute as on Causale, and the setter itself
        /// accepts any string.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceF24
        {
            get { return this.codicef24; }
            set { this.codicef24 = value; OnPropertyChanged("CodiceF24"); }
        }
        /// <summary>
        /// Nullable, unlike Id and IdTestata, so a row may carry no value here.
        /// </summary>
        public Nullable<int> IdEstinto
        {
            get { return this.idestinto; }
            set { this.idestinto = value; OnPropertyChanged("IdEstinto"); }
        }
        /// <summary>
        /// Stored like every other flag, and nothing in this class sets it.
        /// </summary>
        public Nullable<bool> swImportato
        {
            get { return this.swimportato; }
            set { this.swimportato = value; OnPropertyChanged("swImportato"); }
        }
        /// <summary>
        /// The AddizionaleComunale amounts mirror the AddizionaleRegionale set above, each with an
        /// Altro counterpart, and use the same CifreIntere(5) and CifreDecimali(2) arguments.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleAcconto
        {
            get { return this.addizionalecomunaleacconto; }
            set { this.addizionalecomunaleacconto = value; OnPropertyChanged("AddizionaleComunaleAcconto"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleImposta
        {
            get { return this.addizionalecomunaleimposta; }
            set { this.addizionalecomunaleimposta = value; OnPropertyChanged("AddizionaleComunaleImposta"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleSospesa
        {
            get { return this.addizionalecomunalesospesa; }
            set { this.addizionalecomunalesospesa = value; OnPropertyChanged("AddizionaleComunaleSospesa"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleAccontoAltro
        {
            get { return this.addizionalecomunaleaccontoaltro; }
            set { this.addizionalecomunaleaccontoaltro = value; OnPropertyChanged("AddizionaleComunaleAccontoAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleImpostaAltro
        {
            get { return this.addizionalecomunaleimpostaaltro; }
            set { this.addizionalecomunaleimpostaaltro = value; OnPropertyChanged("AddizionaleComunaleImpostaAltro"); }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> AddizionaleComunaleSospesaAltro
        {
            get { return this.addizionalecomunalesospesaaltro; }
            set { this.addizionalecomunalesospesaaltro = value; OnPropertyChanged("AddizionaleComunaleSospesaAltro"); }
        }
        /// <summary>
        /// From here to TipoRapporto, every property except SommeRestituite carries no attribute,
        /// so no length or digit limits are declared for them.
        /// </summary>
        public string Ente
        {
            get { return this.ente; }
            set { this.ente = value; OnPropertyChanged("Ente"); }
        }
        public string CodiceAzienda
        {
            get { return this.codiceazienda; }
            set { this.codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
        }
        public string Categoria
        {
            get { return this.categoria; }
            set { this.categoria = value; OnPropertyChanged("Categoria"); }
        }
        public Nullable<decimal> ImponibilePrevidenziale
        {
            get { return this.imponibileprevidenziale; }
            set { this.imponibileprevidenziale = value; OnPropertyChanged("ImponibilePrevidenziale"); }
        }
        public Nullable<decimal> ContributiDovuti
        {
            get { return this.contributidovuti; }
            set { this.contributidovuti = value; OnPropertyChanged("ContributiDovuti"); }
        }
        public Nullable<decimal> ContributiTrattenuti
        {
            get { return this.contributitrattenuti; }
            set { this.contributitrattenuti = value; OnPropertyChanged("ContributiTrattenuti"); }
        }
        public Nullable<decimal> ContributiVersati
        {
            get { return this.contributiversati; }
            set { this.contributiversati = value; OnPropertyChanged("ContributiVersati"); }
        }
        /// <summary>
        /// This flag and ImportoAltriContributi are stored independently, so setting the flag to
        /// false does not clear the amount.
        /// </summary>
        public Nullable<bool> swAltriContributi
        {
            get { return this.swaltricontributi; }
            set { this.swaltricontributi = value; OnPropertyChanged("swAltriContributi"); }
        }
        public Nullable<decimal> ImportoAltriContributi
        {
            get { return this.importoaltricontributi; }
            set { this.importoaltricontributi = value; OnPropertyChanged("ImportoAltriContributi"); }
        }
        public string OperazioniStraordinarieCodiceFiscale
        {
            get { return this.operazionistraordinariecodicefiscale; }
            set { this.operazionistraordinariecodicefiscale = value; OnPropertyChanged("OperazioniStraordinarieCodiceFiscale"); }
        }
        public string CodiceFiscaleDebitore1
        {
            get { return this.codicefiscaledebitore1; }
            set { this.codicefiscaledebitore1 = value; OnPropertyChanged("CodiceFiscaleDebitore1"); }
        }
        public Nullable<decimal> SommeDebitore1
        {
            get { return this.sommedebitore1; }
            set { this.sommedebitore1 = value; OnPropertyChanged("SommeDebitore1"); }
        }
        public Nullable<decimal> RitenuteDebitore1
        {
            get { return this.ritenutedebitore1; }
            set { this.ritenutedebitore1 = value; OnPropertyChanged("RitenuteDebitore1"); }
        }
        /// <summary>
        /// Three-state flag. Setting it does not change SommeDebitore1 or RitenuteDebitore1, and
        /// the same holds for swNonOperateDebitore2 and its group.
        /// </summary>
        public Nullable<bool> swNonOperateDebitore1
        {
            get { return this.swnonoperatedebitore1; }
            set { this.swnonoperatedebitore1 = value; OnPropertyChanged("swNonOperateDebitore1"); }
        }
        public string CodiceFiscaleDebitore2
        {
            get { return this.codicefiscaledebitore2; }
            set { this.codicefiscaledebitore2 = value; OnPropertyChanged("CodiceFiscaleDebitore2"); }
        }
        public Nullable<decimal> SommeDebitore2
        {
            get { return this.sommedebitore2; }
            set { this.sommedebitore2 = value; OnPropertyChanged("SommeDebitore2"); }
        }
        public Nullable<decimal> RitenuteDebitore2
        {
            get { return this.ritenutedebitore2; }
            set { this.ritenutedebitore2 = value; OnPropertyChanged("RitenuteDebitore2"); }
        }
        public Nullable<bool> swNonOperateDebitore2
        {
            get { return this.swnonoperatedebitore2; }
            set { this.swnonoperatedebitore2 = value; OnPropertyChanged("swNonOperateDebitore2"); }
        }
        public Nullable <decimal> EsproprioSomme1
        {
            get { return this.espropriosomme1; }
            set { this.espropriosomme1 = value; OnPropertyChanged("EsproprioSomme1"); }
        }
       public  Nullable <decimal> EsproprioRitenute1
        {
            get { return this.esproprioritenute1; }
            set { this.esproprioritenute1 = value; OnPropertyChanged("EsproprioRitenute1"); }
        }
        public Nullable <decimal> InteressiSomme1
        {
            get { return this.interessisomme1; }
            set { this.interessisomme1 = value; OnPropertyChanged("InteressiSomme1"); }
        }
        public Nullable <decimal> InteressiRitenute1
        {
            get { return this.interessiritenute1; }
            set { this.interessiritenute1 = value; OnPropertyChanged("InteressiRitenute1"); }
        }
        public Nullable <decimal> EsproprioSomme2
        {
            get { return this.espropriosomme2; }
            set { this.espropriosomme2 = value; OnPropertyChanged("EsproprioSomme2"); }
        }
        public Nullable <decimal> EsproprioRitenute2
        {
            get { return this.esproprioritenute2; }
            set { this.esproprioritenute2 = value; OnPropertyChanged("EsproprioRitenute2"); }
        }
        public Nullable <decimal> InteressiSomme2
        {
            get { return this.interessisomme2; }
            set { this.interessisomme2 = value; OnPropertyChanged("InteressiSomme2"); }
        }
        public Nullable <decimal> InteressiRitenute2
        {
            get { return this.interessiritenute2; }
            set { this.interessiritenute2 = value; OnPropertyChanged("InteressiRitenute2"); }
        }
        public string CodiceFiscaleEnte
        {
            get { return this.codicefiscaleente; }
            set { this.codicefiscaleente = value; OnPropertyChanged("CodiceFiscaleEnte"); }
        }
        public string  DenominazioneEnte
        {
            get { return this.denominazioneente; }
            set { this.denominazioneente = value; OnPropertyChanged("DenominazioneEnte"); }
        }
        public string  CodiceFiscale1
        {
            get { return this.codicefiscale1; }
            set { this.codicefiscale1 = value; OnPropertyChanged("CodiceFiscale1"); }
        }
        public string CodiceFiscale2
        {
            get { return this.codicefiscale2; }
            set { this.codicefiscale2 = value; OnPropertyChanged("CodiceFiscale2"); }
        }
        public string  CodiceFiscale3
        {
            get { return this.codicefiscale3; }
            set { this.codicefiscale3 = value; OnPropertyChanged("CodiceFiscale3"); }
        }
        /// <summary>
        /// These two amounts are separate from ContributiPercipiente and ContributiSoggettoErogante
        /// above, and no setter copies values between them.
        /// </summary>
        public Nullable <decimal> ContributiPrevidenzialiPercipiente
        {
            get { return this.contributiprevidenzialipercipiente; }
            set { this.contributiprevidenzialipercipiente = value; OnPropertyChanged("ContributiPrevidenzialiPercipiente"); }
        }
        public Nullable <decimal> ContributiPrevidenzialiSoggetto
        {
            get { return this.contributiprevidenzialisoggetto; }
            set { this.contributiprevidenzialisoggetto = value; OnPropertyChanged("ContributiPrevidenzialiSoggetto"); }
        }
        public Nullable <decimal> NonTassateDebitore1
        {
            get { return this.nontassatedebitore1; }
            set { this.nontassatedebitore1 = value; OnPropertyChanged("NonTassateDebitore1"); }
        }
        public Nullable <decimal> NonTassateDebitore2
        {
            get { return this.nontassatedebitore2; }
            set { this.nontassatedebitore2 = value; OnPropertyChanged("NonTassateDebitore2"); }
        }
        /// <summary>
        /// The only amount with CifreIntere(7), a wider argument than the 6 on the Imponibile group
        /// and the 5 on the withholdings.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public Nullable <decimal> SommeRestituite
        {
            get { return this.sommerestituite; }
            set { this.sommerestituite = value; OnPropertyChanged("SommeRestituite"); }
        }
        /// <summary>
        /// Last stored property. It is a plain string with no attribute and no link to other
        /// fields.
        /// </summary>
        public string  TipoRapporto
        {
            get { return this.tiporapporto; }
            set { this.tiporapporto = value; OnPropertyChanged("TipoRapporto"); }
        }
        /// <summary>
        /// The result flows through the Imponibile setter, so every recalculation raises a
        /// notification for Imponibile even when the amount does not change. Nothing bounds the
        /// result below: with AmmontareLordo 100 and SommeNonSoggette 150 the stored Imponibile is
        /// -50. Setting all three inputs one after another runs this method three times, each time
        /// using whatever the other two hold at that moment.
        /// </summary>
        private void ricalcolaimponible()
        {
            // Each operand passes through FunzioniNumeriche.ToDecimal before the subtraction, so
            // the nullable properties are never subtracted directly. The difference is assigned to
            // the Imponibile property, not to its field.
            Imponibile = FunzioniNumeriche.ToDecimal(AmmontareLordo) - FunzioniNumeriche.ToDecimal(SommeNonSoggette) - FunzioniNumeriche.ToDecimal(AltreNonSoggette);
        }
    }
}
