/*
 * Holds plain data records and no logic beyond storing values. Most classes derive from
 * ZENRELORModel, and each property with a backing field stores the value and then calls
 * OnPropertyChanged with its own name. The remaining classes (Cedolinicommesse,
 * Cedolinicommittenti, Tributicommittenti, Elencocommittenti, DatiRestituzioneSUD, Anticipazioni)
 * are bare auto-property holders. Parent and child records are linked twice: an integer key on the
 * child that names the parent's Id, and an ObservableCollection of children on the parent. Nothing
 * here keeps the key and the collection in step. Attributes such as LunghezzaMax and CifreIntere
 * are only metadata, so every setter stores what it is given.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// One day record. It can link to a parent through IdUniemensdipendenti, and it can hold its
    /// own events in the Uniemensgiornodettaglio collection. Those events point back through their
    /// IdUniemensGiorno key, which must be set to this Id by whoever builds the graph.
    /// </summary>
    public class Uniemensgiorno : ZENRELORModel
    {
        #region Id
        /// <summary>
        /// A new instance starts with Id 0. No setter here checks for uniqueness or sign, so
        /// duplicate or negative Ids are stored as given.
        /// </summary>
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The setter has no equality check, so assigning the current value again still
                // calls OnPropertyChanged. The string must match the property name exactly, or
                // listeners keyed on the name will not see the change.
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemensdipendenti
        /// <summary>
        /// Null is a valid stored state and is distinct from 0. Code that copies this key elsewhere
        /// must handle the null case, or it will lose the difference between no link and a link to
        /// Id 0.
        /// </summary>
        private int? iduniemensdipendenti;
        public int? IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        #endregion
        #region Giorno
        /// <summary>
        /// Stored as short with no range check, so 0, negative values or values above the days of a
        /// month are all kept unchanged. A fresh record holds 0 until it is assigned.
        /// </summary>
        private short giorno;
        public short Giorno
        {
            get
            {
                return giorno;
            }
            set
            {
                giorno = value;
                OnPropertyChanged("Giorno");
            }
        }
        #endregion
        #region TipoCopertura
        /// <summary>
        /// Unlike most string properties in this file, this one carries no LunghezzaMax attribute.
        /// Any length or null is kept.
        /// </summary>
        private string tipocopertura;
        public string TipoCopertura
        {
            get
            {
                return tipocopertura;
            }
            set
            {
                tipocopertura = value;
                OnPropertyChanged("TipoCopertura");
            }
        }
        #endregion
        #region Lavorato
        /// <summary>
        /// A plain bool, so it defaults to false. An unset day and a day explicitly marked not
        /// worked look the same.
        /// </summary>
        private bool lavorato;
        public bool Lavorato
        {
            get
            {
                return lavorato;
            }
            set
            {
                lavorato = value;
                OnPropertyChanged("Lavorato");
            }
        }
        #endregion
        #region Uniemensgiornodettaglio
        /// <summary>
        /// Null until a collection is assigned. Replacing the collection calls OnPropertyChanged
        /// here. Adding or removing items only raises the collection's own CollectionChanged event,
        /// not a property change on this day.
        /// </summary>
        private ObservableCollection<Uniemensgiornodettaglio> uniemensgiornodettaglio;
        public ObservableCollection<Uniemensgiornodettaglio> Uniemensgiornodettaglio
        {
            get
            {
                return uniemensgiornodettaglio;
            }
            set
            {
                uniemensgiornodettaglio = value;
                OnPropertyChanged("Uniemensgiornodettaglio");
            }
        }
        #endregion
        #region NumeroOreCig
        /// <summary>
        /// Nullable, so null (no hours given) differs from 0 hours. A fresh record holds null.
        /// </summary>
        private short? numeroorecig;
        public short? NumeroOreCig
        {
            get
            {
                return numeroorecig;
            }
            set
            {
                numeroorecig = value;
                OnPropertyChanged("NumeroOreCig");
            }
        }
        #endregion
        #region swIntegrazioneDitta
        /// <summary>
        /// An auto-property, unlike its neighbours. Changing it calls no OnPropertyChanged, so a
        /// listener bound by name is not told of the new value.
        /// </summary>
        public bool swIntegrazioneDitta { get; set; }
        #endregion
    }
    /// <summary>
    /// One event on a day, linked to bridator parent day through IdUniemensGiorno. The parent key here
    /// is not nullable, unlike the day's own link to bridator worker.
    /// </summary>
    public class Uniemensgiornodettaglio : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemensGiorno
        /// <summary>
        /// A new detail holds 0 here. Adding it to a day's Uniemensgiornodettaglio collection does
        /// not copy the day's Id into this key, so the key must be set separately.
        /// </summary>
        private int iduniemensgiorno;
        public int IdUniemensGiorno
        {
            get
            {
                return iduniemensgiorno;
            }
            set
            {
                iduniemensgiorno = value;
                OnPropertyChanged("IdUniemensGiorno");
            }
        }
        #endregion
        #region CodiceEvento
        private string codiceevento;
        /// <summary>
        /// The attribute does not act inside the setter. For example, a five-character code is
        /// stored unchanged even though the attribute argument is 3.
        /// </summary>
        [LunghezzaMax(3)]
        public string CodiceEvento
        {
            get
            {
                return codiceevento;
            }
            set
            {
                codiceevento = value;
                OnPropertyChanged("CodiceEvento");
            }
        }
        #endregion
        #region NumeroOreEvento
        private int? numerooreevento;
        /// <summary>
        /// Nullable int with a CifreIntere(4) attribute. A value such as 12345 is still stored as
        /// given, and null stays distinct from 0.
        /// </summary>
        [CifreIntere(4)]
        public int? NumeroOreEvento
        {
            get
            {
                return numerooreevento;
            }
            set
            {
                numerooreevento = value;
                OnPropertyChanged("NumeroOreEvento");
            }
        }
        #endregion
        #region IdentEventoCigTipo
        private string identeventocigtipo;
        /// <summary>
        /// Declared as a string rather than a char despite the argument 1. Null, an empty string
        /// and longer strings are all stored as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string IdentEventoCigTipo
        {
            get
            {
                return identeventocigtipo;
            }
            set
            {
                identeventocigtipo = value;
                OnPropertyChanged("IdentEventoCigTipo");
            }
        }
        #endregion
        #region IdentEventoCigNumero
        private string identeventocignumero;
        /// <summary>
        /// A string, not a number, so any leading zeros are kept exactly as assigned.
        /// </summary>
        [LunghezzaMax(16)]
        public string IdentEventoCigNumero
        {
            get
            {
                return identeventocignumero;
            }
            set
            {
                identeventocignumero = value;
                OnPropertyChanged("IdentEventoCigNumero");
            }
        }
        #endregion
        #region InfoAggEvento
        private string infoaggevento;
        /// <summary>
        /// Free-text field with a LunghezzaMax(30) attribute. The setter neither trims nor cuts the
        /// text.
        /// </summary>
        [LunghezzaMax(30)]
        public string InfoAggEvento
        {
            get
            {
                return infoaggevento;
            }
            set
            {
                infoaggevento = value;
                OnPropertyChanged("InfoAggEvento");
            }
        }
        #endregion
    }
    /// <summary>
    /// A per-event record tied to a parent through a nullable key. Unlike the day records, it holds
    /// no child collection.
    /// </summary>
    public class Uniemensdifferenzeaccredito : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemensdipendenti
        private int? iduniemensdipendenti;
        /// <summary>
        /// Spelled IdUniemensDipendenti with a capital D, while its field and the matching keys in
        /// other classes use IdUniemensdipendenti. Anything that maps or binds by name must use
        /// this exact spelling.
        /// </summary>
        public int? IdUniemensDipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensDipendenti");
            }
        }
        #endregion
        #region CodiceEvento
        private string codiceevento;
        [LunghezzaMax(3)]
        public string CodiceEvento
        {
            get
            {
                return codiceevento;
            }
            set
            {
                codiceevento = value;
                OnPropertyChanged("CodiceEvento");
            }
        }
        #endregion
        #region DiffGiorniSettimAccredito
        private int diffgiornisettimaccredito;
        /// <summary>
        /// Non-nullable, so a fresh record holds 0. An unset value and an explicit zero cannot be
        /// told apart.
        /// </summary>
        [CifreIntere(4)]
        public int DiffGiorniSettimAccredito
        {
            get
            {
                return diffgiornisettimaccredito;
            }
            set
            {
                diffgiornisettimaccredito = value;
                OnPropertyChanged("DiffGiorniSettimAccredito");
            }
        }
        #endregion
    }
    /// <summary>
    /// A code record made of a byte type, a one-character linked type and a three-state flag.
    /// </summary>
    public class Presenzecodici : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region Tipo
        /// <summary>
        /// A byte, so only 0 to 255 fit. Assigning a larger int needs an explicit cast, which wraps
        /// in an unchecked context: for example, (byte)300 gives 44.
        /// </summary>
        private byte tipo;
        public byte Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        #endregion
        #region TipoEventoCollegato
        private string tipoeventocollegato;
        /// <summary>
        /// Nullable string with a LunghezzaMax(1) attribute. Null, an empty string and a longer
        /// string are all stored.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoEventoCollegato
        {
            get
            {
                return tipoeventocollegato;
            }
            set
            {
                tipoeventocollegato = value;
                OnPropertyChanged("TipoEventoCollegato");
            }
        }
        #endregion
        #region swGestioneAltroCantiere
        private bool? swgestionealtrocantiere;
        /// <summary>
        /// A nullable bool has three states. Code that reads it must choose how to treat null, for
        /// example with GetValueOrDefault() or by comparing to true.
        /// </summary>
        public bool? swGestioneAltroCantiere
        {
            get
            {
                return swgestionealtrocantiere;
            }
            set
            {
                swgestionealtrocantiere = value;
                OnPropertyChanged("swGestioneAltroCantiere");
            }
        }
        #endregion
    }
    /// <summary>
    /// Header record for a company position in one month. The period is held in Mese and Anno, and
    /// the workers sit in ListaUniemenspadipendenti. The children point back through
    /// IdUniemenspaposizione.
    /// </summary>
    public class Uniemenspaposizione : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdAziendeEnti
        /// <summary>
        /// Non-nullable, so a new instance holds 0 until a company id is assigned.
        /// </summary>
        private int idaziendeenti;
        public int IdAziendeEnti
        {
            get
            {
                return idaziendeenti;
            }
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        }
        #endregion
        #region TipoManodopera
        private string tipomanodopera;
        /// <summary>
        /// TipoManodoperaEstesa is not derived from this value. Setting TipoManodopera leaves the
        /// extended text unchanged, so the two must be assigned together to stay consistent.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoManodopera
        {
            get
            {
                return tipomanodopera;
            }
            set
            {
                tipomanodopera = value;
                OnPropertyChanged("TipoManodopera");
            }
        }
        #endregion
        #region QuadraturaNumLav
        private int? quadraturanumlav;
        /// <summary>
        /// Nullable int with a CifreIntere(5) attribute. Null means no count was set, while 0 is an
        /// explicit count of zero.
        /// </summary>
        [CifreIntere(5)]
        public int? QuadraturaNumLav
        {
            get
            {
                return quadraturanumlav;
            }
            set
            {
                quadraturanumlav = value;
                OnPropertyChanged("QuadraturaNumLav");
            }
        }
        #endregion
        #region RetribuzioneSubLex166
        private decimal? retribuzionesublex166;
        /// <summary>
        /// A decimal keeps whatever scale it is given. For example, 1234.567 is stored with three
        /// decimals despite CifreDecimali(2), so any rounding has to happen before assignment.
        /// </summary>
        [CifreDecimali(2)]
        [CifreIntere(5)]
        public decimal? RetribuzioneSubLex166
        {
            get
            {
                return retribuzionesublex166;
            }
            set
            {
                retribuzionesublex166 = value;
                OnPropertyChanged("RetribuzioneSubLex166");
            }
        }
        #endregion
        #region FlagAutRisPreInt
        private bool flagautrispreint;
        /// <summary>
        /// This and the three flags below are plain bools that default to false. A fresh position
        /// therefore declares none of them until each one is set.
        /// </summary>
        public bool FlagAutRisPreInt
        {
            get
            {
                return flagautrispreint;
            }
            set
            {
                flagautrispreint = value;
                OnPropertyChanged("FlagAutRisPreInt");
            }
        }
        #endregion
        #region DichBeneficiContributivi
        private bool dichbeneficicontributivi;
        public bool DichBeneficiContributivi
        {
            get
            {
                return dichbeneficicontributivi;
            }
            set
            {
                dichbeneficicontributivi = value;
                OnPropertyChanged("DichBeneficiContributivi");
            }
        }
        #endregion
        #region DichTrattQuotaLav
        private bool dichtrattquotalav;
        public bool DichTrattQuotaLav
        {
            get
            {
                return dichtrattquotalav;
            }
            set
            {
                dichtrattquotalav = value;
                OnPropertyChanged("DichTrattQuotaLav");
            }
        }
        #endregion
        #region PiuDi50Dipendenti
        private bool piudi50dipendenti;
        /// <summary>
        /// Stored independently. Nothing in the class compares it with the size of
        /// ListaUniemenspadipendenti.
        /// </summary>
        public bool PiuDi50Dipendenti
        {
            get
            {
                return piudi50dipendenti;
            }
            set
            {
                piudi50dipendenti = value;
                OnPropertyChanged("PiuDi50Dipendenti");
            }
        }
        #endregion
        #region Mese
        private byte mese;
        /// <summary>
        /// A byte with no 1 to 12 check. A fresh instance holds 0, which is not a calendar month,
        /// until it is assigned.
        /// </summary>
        [CifreIntere(2)]
        public byte Mese
        {
            get
            {
                return mese;
            }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }
        #endregion
        #region Anno
        private short anno;
        /// <summary>
        /// A short, so year values fit easily. A fresh instance holds 0.
        /// </summary>
        [CifreIntere(4)]
        public short Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
        #endregion
        #region ListaUniemenspadipendenti
        private ObservableCollection<Uniemenspadipendenti> listauniemenspadipendenti;
        /// <summary>
        /// Null until assigned. Adding a worker here does not set that worker's
        /// IdUniemenspaposizione to this Id.
        /// </summary>
        public ObservableCollection<Uniemenspadipendenti> ListaUniemenspadipendenti
        {
            get
            {
                return listauniemenspadipendenti;
            }
            set
            {
                listauniemenspadipendenti = value;
                OnPropertyChanged("ListaUniemenspadipendenti");
            }
        }
        #endregion
        /// <summary>The entity's CIDA code, read from its aziendeenti row (Uniemens shows and writes it).</summary>
        public int? Cida { get => cida; set { cida = value; OnPropertyChanged("Cida"); } }
        /// <summary>
        /// The backing field is declared after its expression-bodied property. The setter still
        /// calls OnPropertyChanged("Cida") like the long-form properties.
        /// </summary>
        private int? cida;
        /// <summary>TipoManodopera shown as OTD or OTI.</summary>
        public string TipoManodoperaEstesa { get => tipomanodoperaestesa; set { tipomanodoperaestesa = value; OnPropertyChanged("TipoManodoperaEstesa"); } }
        /// <summary>
        /// Set independently of TipoManodopera. The two are not linked by code in this class.
        /// </summary>
        private string tipomanodoperaestesa;
    }
    /// <summary>
    /// One worker under a position, with payslip lines in ListaUniemenspadipendentiretribuzione.
    /// Cognome, Nome and TipoManodopera are auto-properties and call no OnPropertyChanged.
    /// </summary>
    public class Uniemenspadipendenti : ZENRELORModel
    {
        /// <summary>The worker's surname and name, from the registry by tax code (Uniemens shows and writes them).</summary>
        public string Cognome { get; set; }
        /// <summary>
        /// Like Cognome, a plain auto-property, so changes to the name are not announced by name.
        /// </summary>
        public string Nome { get; set; }
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemenspaposizione
        /// <summary>
        /// Non-nullable key to the parent position's Id, which holds 0 on a new instance until it
        /// is copied in.
        /// </summary>
        private int iduniemenspaposizione;
        public int IdUniemenspaposizione
        {
            get
            {
                return iduniemenspaposizione;
            }
            set
            {
                iduniemenspaposizione = value;
                OnPropertyChanged("IdUniemenspaposizione");
            }
        }
        #endregion
        #region CodiceFiscale
        private string codicefiscale;
        /// <summary>
        /// The ToUpper attribute does not act in the setter. For example, assigning a lowercase tax
        /// code stores it lowercase in this class.
        /// </summary>
        [LunghezzaMax(16)]
        [ToUpper(true)]
        public string CodiceFiscale
        {
            get
            {
                return codicefiscale;
            }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }
        #endregion
        #region CidaCodatrice
        private int? cidacodatrice;
        /// <summary>
        /// Nullable int with a CifreIntere(8) attribute. Null stays distinct from 0.
        /// </summary>
        [CifreIntere(8)]
        public int? CidaCodatrice
        {
            get
            {
                return cidacodatrice;
            }
            set
            {
                cidacodatrice = value;
                OnPropertyChanged("CidaCodatrice");
            }
        }
        #endregion
        #region UnilavCod
        private string unilavcod;
        /// <summary>
        /// A string with a LunghezzaMax(16) attribute. The value is stored untrimmed.
        /// </summary>
        [LunghezzaMax(16)]
        public string UnilavCod
        {
            get
            {
                return unilavcod;
            }
            set
            {
                unilavcod = value;
                OnPropertyChanged("UnilavCod");
            }
        }
        #endregion
        #region AccantonamentoParziale
        private int? accantonamentoparziale;
        /// <summary>
        /// Partial and total amounts are stored independently. Nothing here checks that the partial
        /// amount is at most the total.
        /// </summary>
        public int? AccantonamentoParziale
        {
            get
            {
                return accantonamentoparziale;
            }
            set
            {
                accantonamentoparziale = value;
                OnPropertyChanged("AccantonamentoParziale");
            }
        }
        #endregion
        #region AccantonamentoTotale
        private int? accantonamentototale;
        /// <summary>
        /// Nullable, so it can be null while AccantonamentoParziale is set, or the other way round.
        /// </summary>
        public int? AccantonamentoTotale
        {
            get
            {
                return accantonamentototale;
            }
            set
            {
                accantonamentototale = value;
                OnPropertyChanged("AccantonamentoTotale");
            }
        }
        #endregion
        #region ListaUniemenspadipendentiretribuzione
        private ObservableCollection<Uniemenspadipendentiretribuzione> listauniemenspadipendentiretribuzione;
        /// <summary>
        /// Null until assigned. Each payslip line added here has its own IdUniemenspadipendenti,
        /// which is not filled from this Id.
        /// </summary>
        public ObservableCollection<Uniemenspadipendentiretribuzione> ListaUniemenspadipendentiretribuzione
        {
            get
            {
                return listauniemenspadipendentiretribuzione;
            }
            set
            {
                listauniemenspadipendentiretribuzione = value;
                OnPropertyChanged("ListaUniemenspadipendentiretribuzione");
            }
        }
        #endregion
        #region TipoManodopera
        /// <summary>
        /// Not linked to Uniemenspaposizione.TipoManodopera and has no LunghezzaMax attribute. Any
        /// string is kept, and changes call no OnPropertyChanged.
        /// </summary>
        public string TipoManodopera { get; set; }
        #endregion
    }
    /// <summary>
    /// Payslip line for one worker, holding contract, classification, dates and amounts, with
    /// events in ListaUniemenspadipendentiretribuzioneeventi. Most setters announce changes.
    /// ImportoAgevolazione is an auto-property and does not.
    /// </summary>
    public class Uniemenspadipendentiretribuzione : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemenspadipendenti
        private int iduniemenspadipendenti;
        public int IdUniemenspadipendenti
        {
            get
            {
                return iduniemenspadipendenti;
            }
            set
            {
                iduniemenspadipendenti = value;
                OnPropertyChanged("IdUniemenspadipendenti");
            }
        }
        #endregion
        #region ZonaTariffaria
        private byte zonatariffaria;
        /// <summary>
        /// A byte with a CifreIntere(2) attribute. Values up to 255 fit, so three-digit values are
        /// accepted by the type.
        /// </summary>
        [CifreIntere(2)]
        public byte ZonaTariffaria
        {
            get
            {
                return zonatariffaria;
            }
            set
            {
                zonatariffaria = value;
                OnPropertyChanged("ZonaTariffaria");
            }
        }
        #endregion
        #region CodiceContratto
        private string codicecontratto;
        /// <summary>
        /// A string code, kept exactly as given, including case and spaces.
        /// </summary>
        [LunghezzaMax(3)]
        public string CodiceContratto
        {
            get
            {
                return codicecontratto;
            }
            set
            {
                codicecontratto = value;
                OnPropertyChanged("CodiceContratto");
            }
        }
        #endregion
        #region DichDeMinimis
        private bool? dichdeminimis;
        /// <summary>
        /// DichDeMinimis and DichMobilita are three-state flags, so null (not declared) differs
        /// from false.
        /// </summary>
        public bool? DichDeMinimis
        {
            get
            {
                return dichdeminimis;
            }
            set
            {
                dichdeminimis = value;
                OnPropertyChanged("DichDeMinimis");
            }
        }
        #endregion
        #region DichMobilita
        private bool? dichmobilita;
        public bool? DichMobilita
        {
            get
            {
                return dichmobilita;
            }
            set
            {
                dichmobilita = value;
                OnPropertyChanged("DichMobilita");
            }
        }
        #endregion
        #region CodiceRetribuzione
        private string codiceretribuzione;
        /// <summary>
        /// A single-character code held as a string. Null and empty are both possible.
        /// </summary>
        [LunghezzaMax(1)]
        public string CodiceRetribuzione
        {
            get
            {
                return codiceretribuzione;
            }
            set
            {
                codiceretribuzione = value;
                OnPropertyChanged("CodiceRetribuzione");
            }
        }
        #endregion
        #region NumeroGiornate
        private byte? numerogiornate;
        /// <summary>
        /// A nullable byte. For example, 31 fits, and null means no days were given.
        /// </summary>
        [CifreIntere(2)]
        public byte? NumeroGiornate
        {
            get
            {
                return numerogiornate;
            }
            set
            {
                numerogiornate = value;
                OnPropertyChanged("NumeroGiornate");
            }
        }
        #endregion
        #region CodiceIstatFondo
        private string codiceistatfondo;
        /// <summary>
        /// Held as a string, so leading zeros in the code survive.
        /// </summary>
        [LunghezzaMax(6)]
        public string CodiceIstatFondo
        {
            get
            {
                return codiceistatfondo;
            }
            set
            {
                codiceistatfondo = value;
                OnPropertyChanged("CodiceIstatFondo");
            }
        }
        #endregion
        #region DataAssunzione
        private DateTime dataassunzione;
        /// <summary>
        /// Non-nullable, so a fresh record holds DateTime.MinValue until the hire date is set. Code
        /// that checks whether the value was set should compare against that default.
        /// </summary>
        public DateTime DataAssunzione
        {
            get
            {
                return dataassunzione;
            }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }
        #endregion
        #region DataCessazione
        private DateTime? datacessazione;
        /// <summary>
        /// Null means no end date is stored. Nothing here checks that a set end date is not earlier
        /// than DataAssunzione.
        /// </summary>
        public DateTime? DataCessazione
        {
            get
            {
                return datacessazione;
            }
            set
            {
                datacessazione = value;
                OnPropertyChanged("DataCessazione");
            }
        }
        #endregion
        #region CodicePartTimeGOR
        private string codiceparttimegor;
        /// <summary>
        /// Part-time code and hours are stored separately. Setting one does not clear or validate
        /// the other.
        /// </summary>
        [LunghezzaMax(1)]
        public string CodicePartTimeGOR
        {
            get
            {
                return codiceparttimegor;
            }
            set
            {
                codiceparttimegor = value;
                OnPropertyChanged("CodicePartTimeGOR");
            }
        }
        #endregion
        #region OrePartTimeGOR
        private short? oreparttimegor;
        /// <summary>
        /// A nullable short with a CifreIntere(5) attribute. Values up to 32767 fit in the type.
        /// </summary>
        [CifreIntere(5)]
        public short? OrePartTimeGOR
        {
            get
            {
                return oreparttimegor;
            }
            set
            {
                oreparttimegor = value;
                OnPropertyChanged("OrePartTimeGOR");
            }
        }
        #endregion
        #region DichGOR
        private bool? dichgor;
        /// <summary>
        /// A three-state flag, so null differs from false.
        /// </summary>
        public bool? DichGOR
        {
            get
            {
                return dichgor;
            }
            set
            {
                dichgor = value;
                OnPropertyChanged("DichGOR");
            }
        }
        #endregion
        #region ImportoAgevolazione
        /// <summary>
        /// An auto-property between notifying members. Changing it calls no OnPropertyChanged, and
        /// unlike the amounts below it is a decimal, so it keeps fractions.
        /// </summary>
        public decimal? ImportoAgevolazione { get; set; }
        #endregion
        #region RetribTeoricaGiorn
        private int? retribteoricagiorn;
        /// <summary>
        /// An int, so it holds whole units only. A fractional figure must be converted before
        /// assignment, and an explicit decimal-to-int cast truncates toward zero: 12.9 becomes 12.
        /// </summary>
        [CifreIntere(4)]
        public int? RetribTeoricaGiorn
        {
            get
            {
                return retribteoricagiorn;
            }
            set
            {
                retribteoricagiorn = value;
                OnPropertyChanged("RetribTeoricaGiorn");
            }
        }
        #endregion
        #region Retribuzione
        private int? retribuzione;
        /// <summary>
        /// Same rule as RetribTeoricaGiorn: int? with a CifreIntere(4) attribute. Null means not
        /// set, while 0 is an explicit zero.
        /// </summary>
        [CifreIntere(4)]
        public int? Retribuzione
        {
            get
            {
                return retribuzione;
            }
            set
            {
                retribuzione = value;
                OnPropertyChanged("Retribuzione");
            }
        }
        #endregion
        #region PercRetribTFRPrevCompl
        private int? percretribtfrprevcompl;
        /// <summary>
        /// Whole number only, held as int?. The attribute value does not affect what the setter
        /// accepts.
        /// </summary>
        [CifreIntere(4)]
        public int? PercRetribTFRPrevCompl
        {
            get
            {
                return percretribtfrprevcompl;
            }
            set
            {
                percretribtfrprevcompl = value;
                OnPropertyChanged("PercRetribTFRPrevCompl");
            }
        }
        #endregion
        #region AgevolazioneCodice
        private string agevolazionecodice;
        /// <summary>
        /// A two-character code held as a string. AgevolazioneDich below is a separate three-state
        /// flag and is not derived from it.
        /// </summary>
        [LunghezzaMax(2)]
        public string AgevolazioneCodice
        {
            get
            {
                return agevolazionecodice;
            }
            set
            {
                agevolazionecodice = value;
                OnPropertyChanged("AgevolazioneCodice");
            }
        }
        #endregion
        #region AgevolazioneDich
        private bool? agevolazionedich;
        public bool? AgevolazioneDich
        {
            get
            {
                return agevolazionedich;
            }
            set
            {
                agevolazionedich = value;
                OnPropertyChanged("AgevolazioneDich");
            }
        }
        #endregion
        #region CategoriaContrattuale
        private byte categoriacontrattuale;
        /// <summary>
        /// A byte with a CifreIntere(2) attribute, defaulting to 0 on a new record.
        /// </summary>
        [CifreIntere(2)]
        public byte CategoriaContrattuale
        {
            get
            {
                return categoriacontrattuale;
            }
            set
            {
                categoriacontrattuale = value;
                OnPropertyChanged("CategoriaContrattuale");
            }
        }
        #endregion
        #region Area
        private byte area;
        /// <summary>
        /// A byte with a CifreIntere(1) attribute. Values above 9 are still stored.
        /// </summary>
        [CifreIntere(1)]
        public byte Area
        {
            get
            {
                return area;
            }
            set
            {
                area = value;
                OnPropertyChanged("Area");
            }
        }
        #endregion
        #region Livello
        private string livello;
        /// <summary>
        /// Held as a string, so codes that mix letters and digits, or have leading zeros, keep
        /// their form.
        /// </summary>
        [LunghezzaMax(2)]
        public string Livello
        {
            get
            {
                return livello;
            }
            set
            {
                livello = value;
                OnPropertyChanged("Livello");
            }
        }
        #endregion
        #region FlagRiallineamento
        private bool flagriallineamento;
        /// <summary>
        /// This and the three following flags are plain bools, false until set, so an unset flag
        /// cannot be told apart from an explicit false.
        /// </summary>
        public bool FlagRiallineamento
        {
            get
            {
                return flagriallineamento;
            }
            set
            {
                flagriallineamento = value;
                OnPropertyChanged("FlagRiallineamento");
            }
        }
        #endregion
        #region FlagEmersioneLav
        private bool flagemersionelav;
        public bool FlagEmersioneLav
        {
            get
            {
                return flagemersionelav;
            }
            set
            {
                flagemersionelav = value;
                OnPropertyChanged("FlagEmersioneLav");
            }
        }
        #endregion
        #region FlagDimissioni
        private bool flagdimissioni;
        public bool FlagDimissioni
        {
            get
            {
                return flagdimissioni;
            }
            set
            {
                flagdimissioni = value;
                OnPropertyChanged("FlagDimissioni");
            }
        }
        #endregion
        #region DichiaraAnticipazioni
        private bool dichiaraanticipazioni;
        public bool DichiaraAnticipazioni
        {
            get
            {
                return dichiaraanticipazioni;
            }
            set
            {
                dichiaraanticipazioni = value;
                OnPropertyChanged("DichiaraAnticipazioni");
            }
        }
        #endregion
        #region RetribTeoricaMens
        private int? retribteoricamens;
        /// <summary>
        /// Nullable int without the CifreIntere attribute that RetribTeoricaGiorn carries.
        /// </summary>
        public int? RetribTeoricaMens
        {
            get
            {
                return retribteoricamens;
            }
            set
            {
                retribteoricamens = value;
                OnPropertyChanged("RetribTeoricaMens");
            }
        }
        #endregion
        #region NumMensContr
        private int? nummenscontr;
        /// <summary>
        /// A nullable count held as int. Nothing here relates it to RetribTeoricaMens.
        /// </summary>
        public int? NumMensContr
        {
            get
            {
                return nummenscontr;
            }
            set
            {
                nummenscontr = value;
                OnPropertyChanged("NumMensContr");
            }
        }
        #endregion
        #region RetribPersaMese
        private int? retribpersamese;
        /// <summary>
        /// A monthly figure stored independently. It is not summed from RetribuzionePersa on the
        /// events in ListaUniemenspadipendentiretribuzioneeventi.
        /// </summary>
        public int? RetribPersaMese
        {
            get
            {
                return retribpersamese;
            }
            set
            {
                retribpersamese = value;
                OnPropertyChanged("RetribPersaMese");
            }
        }
        #endregion
        #region RetribuzioniSubLex166
        private int? retribuzionisublex166;
        /// <summary>
        /// An int?, while Uniemenspaposizione.RetribuzioneSubLex166 is a decimal?. Copying between
        /// them needs an explicit cast, which truncates: 123.75 becomes 123.
        /// </summary>
        public int? RetribuzioniSubLex166
        {
            get
            {
                return retribuzionisublex166;
            }
            set
            {
                retribuzionisublex166 = value;
                OnPropertyChanged("RetribuzioniSubLex166");
            }
        }
        #endregion
        #region ListaUniemenspadipendentiretribuzioneeventi
        private ObservableCollection<Uniemenspadipendentiretribuzioneeventi> listauniemenspadipendentiretribuzioneeventi;
        /// <summary>
        /// Null until assigned. Events added here keep their own
        /// IdUniemenspadipendentiretribuzione, which is not set from this Id.
        /// </summary>
        public ObservableCollection<Uniemenspadipendentiretribuzioneeventi> ListaUniemenspadipendentiretribuzioneeventi
        {
            get
            {
                return listauniemenspadipendentiretribuzioneeventi;
            }
            set
            {
                listauniemenspadipendentiretribuzioneeventi = value;
                OnPropertyChanged("ListaUniemenspadipendentiretribuzioneeventi");
            }
        }
        #endregion
    }
    /// <summary>
    /// One event on a payslip line, with a date range, days, amounts and an optional link through
    /// IdCedolinieventi. The CISOA values are auto-properties and call no OnPropertyChanged.
    /// </summary>
    public class Uniemenspadipendentiretribuzioneeventi : ZENRELORModel
    {
        /// <summary>The CISOA data of the linked payslip event (Uniemens writes them).</summary>
        public string CISOANumProt { get; set; }
        /// <summary>
        /// CISOARetrGiornMP is a decimal? and CISOANumGiornLavMP an int?, while the other CISOA
        /// values are strings. Null on any of them means no value was set.
        /// </summary>
        public string CISOANumAut { get; set; }
        public decimal? CISOARetrGiornMP { get; set; }
        public int? CISOANumGiornLavMP { get; set; }
        public string CISOATipoRetrLav { get; set; }
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemenspadipendentiretribuzione
        private int iduniemenspadipendentiretribuzione;
        public int IdUniemenspadipendentiretribuzione
        {
            get
            {
                return iduniemenspadipendentiretribuzione;
            }
            set
            {
                iduniemenspadipendentiretribuzione = value;
                OnPropertyChanged("IdUniemenspadipendentiretribuzione");
            }
        }
        #endregion
        #region DataInizio
        private DateTime datainizio;
        /// <summary>
        /// DataInizio and DataFine are non-nullable and default to DateTime.MinValue. Nothing
        /// checks that DataFine is on or after DataInizio.
        /// </summary>
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        #endregion
        #region DataFine
        private DateTime datafine;
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        #endregion
        #region Giorni
        private short giorni;
        /// <summary>
        /// Not computed from the dates. For example, setting DataInizio and DataFine three days
        /// apart leaves Giorni at whatever it held before.
        /// </summary>
        [CifreIntere(2)]
        public short Giorni
        {
            get
            {
                return giorni;
            }
            set
            {
                giorni = value;
                OnPropertyChanged("Giorni");
            }
        }
        #endregion
        #region Importo
        private int importo;
        /// <summary>
        /// A non-nullable int, so a fresh event holds 0 until an amount is assigned.
        /// </summary>
        [CifreIntere(4)]
        public int Importo
        {
            get
            {
                return importo;
            }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }
        #endregion
        #region NumeroOre
        private short? numeroore;
        /// <summary>
        /// A nullable short. Null means no hours were given.
        /// </summary>
        public short? NumeroOre
        {
            get
            {
                return numeroore;
            }
            set
            {
                numeroore = value;
                OnPropertyChanged("NumeroOre");
            }
        }
        #endregion
        #region RetribuzionePersa
        private int? retribuzionepersa;
        /// <summary>
        /// Nullable int with a CifreIntere(4) attribute. Only whole units fit.
        /// </summary>
        [CifreIntere(4)]
        public int? RetribuzionePersa
        {
            get
            {
                return retribuzionepersa;
            }
            set
            {
                retribuzionepersa = value;
                OnPropertyChanged("RetribuzionePersa");
            }
        }
        #endregion
        #region IdCedolinieventi
        private int? idcedolinieventi;
        /// <summary>
        /// Nullable link to a payslip event. Null means the event has no such link.
        /// </summary>
        public int? IdCedolinieventi
        {
            get
            {
                return idcedolinieventi;
            }
            set
            {
                idcedolinieventi = value;
                OnPropertyChanged("IdCedolinieventi");
            }
        }
        #endregion
    }

    #region Dmag
    /// <summary>
    /// A monthly record for one payslip, holding a municipality code, days, hours and pay, plus a
    /// single-referent block. It is linked to the payslip through IdCedolini.
    /// </summary>
    public class Cedolinidmag : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdCedolini
        private int idcedolini;
        /// <summary>
        /// A non-nullable key that holds 0 on a new record until the payslip Id is copied in.
        /// </summary>
        public int IdCedolini
        {
            get
            {
                return idcedolini;
            }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
        #endregion
        #region Comune
        private string comune;
        /// <summary>
        /// A string with a LunghezzaMax(4) attribute, stored as given.
        /// </summary>
        [LunghezzaMax(4)]
        public string Comune
        {
            get
            {
                return comune;
            }
            set
            {
                comune = value;
                OnPropertyChanged("Comune");
            }
        }
        #endregion
        #region GiorniLavorati
        private decimal giornilavorati;
        /// <summary>
        /// A decimal, so partial days such as 21.5 fit. Any extra decimals are kept unless rounded
        /// before assignment.
        /// </summary>
        [CifreDecimali(2)]
        [CifreIntere(2)]
        public decimal GiorniLavorati
        {
            get
            {
                return giornilavorati;
            }
            set
            {
                giornilavorati = value;
                OnPropertyChanged("GiorniLavorati");
            }
        }
        #endregion
        #region OreLavorate
        private decimal? orelavorate;
        /// <summary>
        /// Nullable, unlike GiorniLavorati. Null means no hours were given, while 0 hours is
        /// explicit.
        /// </summary>
        [CifreDecimali(2)]
        [CifreIntere(3)]
        public decimal? OreLavorate
        {
            get
            {
                return orelavorate;
            }
            set
            {
                orelavorate = value;
                OnPropertyChanged("OreLavorate");
            }
        }
        #endregion
        #region Retribuzione
        private decimal? retribuzione;
        /// <summary>
        /// A decimal? here, while the Retribuzione on Uniemenspadipendentiretribuzione is an int?.
        /// Moving a value between the two requires a conversion.
        /// </summary>
        [CifreDecimali(2)]
        [CifreIntere(4)]
        public decimal? Retribuzione
        {
            get
            {
                return retribuzione;
            }
            set
            {
                retribuzione = value;
                OnPropertyChanged("Retribuzione");
            }
        }
        #endregion
        #region IdAziendeEntiReferenteUnico
        private int? idaziendeentireferenteunico;
        /// <summary>
        /// The referent's Id, CIDA code and tax code are three independent properties. Setting the
        /// Id fills neither of the other two.
        /// </summary>
        public int? IdAziendeEntiReferenteUnico
        {
            get
            {
                return idaziendeentireferenteunico;
            }
            set
            {
                idaziendeentireferenteunico = value;
                OnPropertyChanged("IdAziendeEntiReferenteUnico");
            }
        }
        #endregion
        #region AziendeEntiReferenteUnicoCida
        private int? aziendeentireferenteunicocida;
        public int? AziendeEntiReferenteUnicoCida
        {
            get
            {
                return aziendeentireferenteunicocida;
            }
            set
            {
                aziendeentireferenteunicocida = value;
                OnPropertyChanged("AziendeEntiReferenteUnicoCida");
            }
        }
        #endregion
        #region AziendeEntiReferenteUnicoCodiceFiscale
        private string aziendeentireferenteunicocodicefiscale;
        public string AziendeEntiReferenteUnicoCodiceFiscale
        {
            get
            {
                return aziendeentireferenteunicocodicefiscale;
            }
            set
            {
                aziendeentireferenteunicocodicefiscale = value;
                OnPropertyChanged("AziendeEntiReferenteUnicoCodiceFiscale");
            }
        }
        #endregion
    }

    /// <summary>
    /// A plain holder with auto-properties. Nothing is raised on change.
    /// </summary>
    public class Cedolinicommesse
    {
        public int Id { get; set; }
        public string CodiceFiscaleCommittente { get; set; }
        public decimal OreLavorate { get; set; }
        public decimal OreStraordinario { get; set; }
    }

    /// <summary>
    /// Payslip totals for one client, with tax lines in ListaTributi. Each Tributicommittenti
    /// points back through IdCedoliniCommittenti, which is not set when a line is added to the
    /// list.
    /// </summary>
    public class Cedolinicommittenti
    {
        #region Id
        public int Id { get; set; }
        #endregion
        #region IdAziende
        /// <summary>
        /// IdAziende is a short while Anno and Mese are ints. Code comparing them with the byte and
        /// short fields of Uniemenspaposizione relies on implicit widening.
        /// </summary>
        public short IdAziende { get; set; }
        #endregion
        #region Anno
        public int Anno { get; set; }
        #endregion
        #region Mese
        public int Mese { get; set; }
        #endregion
        #region CodiceFiscaleCommittente
        public string CodiceFiscaleCommittente { get; set; }
        #endregion
        #region IdCedolini
        public int IdCedolini { get; set; }
        #endregion
        #region ImponibileFiscale
        public decimal ImponibileFiscale { get; set; }
        #endregion
        #region OreRetribuite
        public decimal OreRetribuite { get; set; }
        #endregion
        #region RetribuzioniCollegate
        public decimal RetribuzioniCollegate { get; set; }
        #endregion
        #region OreCollegate
        public decimal OreCollegate { get; set; }
        #endregion
        #region CodiceFiscaleDipendente
        public string CodiceFiscaleDipendente { get; set; }
        #endregion
        /// <summary>
        /// Auto-property with a public setter. It can be replaced, or set to null after
        /// construction.
        /// </summary>
        public ObservableCollection<Tributicommittenti> ListaTributi { get; set; }
        /// <summary>
        /// The constructor creates an empty list, so a new instance can take ListaTributi.Add calls
        /// without a null check.
        /// </summary>
        public Cedolinicommittenti()
        { 
            ListaTributi = new ObservableCollection<Tributicommittenti>();
        }
    }

    /// <summary>
    /// One tax line under a Cedolinicommittenti. Valore and ValoreCollegato mirror the pairing of
    /// ImponibileFiscale with RetribuzioniCollegate on the parent.
    /// </summary>
    public class Tributicommittenti
    {
        #region Id
        public int Id { get; set; }
        #endregion
        #region IdCedoliniCommittenti
        public int IdCedoliniCommittenti { get; set; }
        #endregion
        #region CodiceTributo
        public string CodiceTributo { get; set; }
        #endregion
        #region SedeRegione
        public string SedeRegione { get; set; }
        #endregion
        #region Valore
        /// <summary>
        /// Both values are non-nullable decimals that default to 0. A missing linked value reads as
        /// zero.
        /// </summary>
        public decimal Valore { get; set; }
        #endregion
        #region ValoreCollegato
        public decimal ValoreCollegato { get; set; }
        #endregion
    }
    #endregion

    /// <summary>
    /// A flat row combining one client entry with one of bridator tax lines. The same payslip repeats
    /// once per tax line.
    /// </summary>
    public class Elencocommittenti
    {
        #region CodiceFiscaleDipendente
        /// <summary>
        /// Copies the Cedolinicommittenti fields except Id, IdAziende, Anno, Mese and
        /// CodiceFiscaleCommittente, plus the Tributicommittenti fields except its two keys. When
        /// rows repeat per tax line, summing ImponibileFiscale counts it once per row: three rows
        /// of 1000 give 3000.
        /// </summary>
        public string CodiceFiscaleDipendente { get; set; }
        #endregion
        #region IdCedolini
        public int IdCedolini { get; set; }
        #endregion
        #region ImponibileFiscale
        public decimal ImponibileFiscale { get; set; }
        #endregion
        #region OreRetribuite
        public decimal OreRetribuite { get; set; }
        #endregion
        #region RetribuzioniCollegate
        public decimal RetribuzioniCollegate { get; set; }
        #endregion
        #region OreCollegate
        public decimal OreCollegate { get; set; }
        #endregion
        #region CodiceTributo
        /// <summary>
        /// Per-line fields start here. Grouping by IdCedolini brings the tax lines of one payslip
        /// back together.
        /// </summary>
        public string CodiceTributo {  get; set; }
        #endregion
        #region SedeRegione
        public string SedeRegione { get; set; }
        #endregion
        #region Valore
        public decimal Valore { get; set; }
        #endregion
        #region ValoreCollegato
        public decimal ValoreCollegato { get; set; }
        #endregion

    }

    /// <summary>
    /// A plain holder with no change notification. UniemensDicembre is null until assigned, and the
    /// three int ids default to 0.
    /// </summary>
    public class DatiRestituzioneSUD
    {
        public int IdRapporto { get; set; }
        public decimal Valore { get; set; }
        /// <summary>
        /// Holds a reference to a Uniemensdipendenti instance, not a copy made by this class.
        /// Changes through either reference act on the same object.
        /// </summary>
        public Uniemensdipendenti UniemensDicembre { get; set; }
        public int IdAttivita { get; set; }
        public int IdQualifica { get; set; }
    }

    /// <summary>
    /// A record of one wage-subsidy event for one worker, with identifying, payment and deduction
    /// data. It is linked to the worker through a non-nullable IdUniemensdipendenti.
    /// </summary>
    public class Uniemenseventicig : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        #endregion
        #region IdUniemensdipendenti
        private int iduniemensdipendenti;
        /// <summary>
        /// Non-nullable here, while Uniemensgiorno holds the same-named key as int?. A new record
        /// therefore holds 0 rather than null.
        /// </summary>
        public int IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        #endregion
        #region IdentEventoCIG
        private string identeventocig;
        /// <summary>
        /// Carries a ToUpper attribute that Uniemensgiornodettaglio.IdentEventoCigNumero lacks.
        /// Either way, the setter stores the text in the case given.
        /// </summary>
        [LunghezzaMax(16)]
        [ToUpper(true)]
        public string IdentEventoCIG
        {
            get
            {
                return identeventocig;
            }
            set
            {
                identeventocig = value;
                OnPropertyChanged("IdentEventoCIG");
            }
        }
        #endregion
        #region swPresensaDid
        private bool? swpresensadid;
        /// <summary>
        /// The name is spelled swPresensaDid. Both the property and the notification string use
        /// that spelling, so anything binding to it must match.
        /// </summary>
        public bool? swPresensaDid
        {
            get
            {
                return swpresensadid;
            }
            set
            {
                swpresensadid = value;
                OnPropertyChanged("swPresensaDid");
            }
        }
        #endregion
        #region QualProfDid
        private string qualprofdid;
        /// <summary>
        /// A string with a LunghezzaMax(12) attribute, stored as given.
        /// </summary>
        [LunghezzaMax(12)]
        public string QualProfDid
        {
            get
            {
                return qualprofdid;
            }
            set
            {
                qualprofdid = value;
                OnPropertyChanged("QualProfDid");
            }
        }
        #endregion
        #region IBAN
        private string iban;
        /// <summary>
        /// A string with a LunghezzaMax(27) attribute. No format or check-digit test runs in the
        /// setter.
        /// </summary>
        [LunghezzaMax(27)]
        public string IBAN
        {
            get
            {
                return iban;
            }
            set
            {
                iban = value;
                OnPropertyChanged("IBAN");
            }
        }
        #endregion
        #region CodSindacale
        private string codsindacale;
        /// <summary>
        /// A string with a LunghezzaMax(4) attribute, so leading zeros are kept.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodSindacale
        {
            get
            {
                return codsindacale;
            }
            set
            {
                codsindacale = value;
                OnPropertyChanged("CodSindacale");
            }
        }
        #endregion
        #region ImpAnf
        private decimal? impanf;
        /// <summary>
        /// The attributes are listed in the opposite order from other decimal properties. The
        /// setter ignores both, so a value such as 1234.567 is stored unchanged.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? ImpAnf
        {
            get
            {
                return impanf;
            }
            set
            {
                impanf = value;
                OnPropertyChanged("ImpAnf");
            }
        }
        #endregion
        #region TrattPens
        private decimal? trattpens;
        /// <summary>
        /// Nullable decimal with the same attribute pair as ImpAnf. Null stays distinct from 0.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? TrattPens
        {
            get
            {
                return trattpens;
            }
            set
            {
                trattpens = value;
                OnPropertyChanged("TrattPens");
            }
        }
        #endregion
        #region swDetrazLavDip
        private bool? swdetrazlavdip;
        /// <summary>
        /// A three-state flag. Null means no choice was stored.
        /// </summary>
        public bool? swDetrazLavDip
        {
            get
            {
                return swdetrazlavdip;
            }
            set
            {
                swdetrazlavdip = value;
                OnPropertyChanged("swDetrazLavDip");
            }
        }
        #endregion
    }

    /// <summary>
    /// A plain pair of month and amount with no notification. Mese is an int here, unlike the byte
    /// Mese on Uniemenspaposizione, and nothing checks its range.
    /// </summary>
    public class Anticipazioni
    {
        #region Mese
        public int Mese { get; set; }
        #endregion
        #region Importo
        public decimal Importo { get; set; }
        #endregion
    }
}
