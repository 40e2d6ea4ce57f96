/*
 * Holds data-bound model classes for contract data: dated values per level grouped by level,
 * provinces, surcharges, apprenticeship schemes with their periods and seniority steps, and pay
 * items with their calculation rows. Except for Province, each class derives from ZENRELORModel,
 * and most setters store the field and then call OnPropertyChanged with the property name, so
 * bound views refresh on each assignment. Nested data hangs off collections: Minimi holds Minimo
 * rows, Apprendistato holds ApprendistatoDecorrenze, and each of those holds
 * ApprendistatoAnzianita. Validation goes through IDataErrorInfo: every indexer call recomputes
 * IsValid for the whole object from its required fields, but it returns a message only for the
 * column that was asked.
 */
using System;
using Libreria;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.ComponentModel;

namespace Contratti.Model
{
    /// <summary>
    /// One dated value for a level, found by IdElemento, IdLivello and Decorrenza. The nullable
    /// IdProvincia and IdAzienda can stay unset, unlike the plain int ids, which default to 0.
    /// </summary>
    public class Minimo : ZENRELORModel
    {
        public Minimo()
            : base()
        { }

        #region Variabili Locali

        private int idelemento;
        private DateTime decorrenza;
        private int idlivello;
        private int idvalore;
        private decimal valore;
        private int? idprovincia;
        private int? idazienda;

        #endregion

        #region Getter/Setter

        /// <summary>
        /// The setters have no equality check, so OnPropertyChanged fires on every assignment, even
        /// when the new value equals the old one.
        /// </summary>
        public int IdElemento { get { return idelemento; } set { idelemento = value; OnPropertyChanged("IdElemento"); } }
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        public int IdLivello { get { return idlivello; } set { idlivello = value; OnPropertyChanged("IdLivello"); } }
        public int IdValore { get { return idvalore; } set { idvalore = value; OnPropertyChanged("IdValore"); } }
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged("Valore"); } }
        public int? IdProvincia { get { return idprovincia; } set { idprovincia = value; OnPropertyChanged("IdProvincia"); } }
        public int? IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }

        #endregion

    }

    /// <summary>
    /// Groups Minimo rows under one level. IdLivello, CodiceLivello and Descrizione describe the
    /// level, ListaMinimi carries its rows and ListaElementi a list of element ids.
    /// </summary>
    public class Minimi : ZENRELORModel
    {
        public Minimi()
            : base()
        { }

        #region Variabili Locali

        private int idlivello;
        private string codicelivello;
        private string descrizione;
        private ObservableCollection<Minimo> listaminimi;
        private List<int> listaelementi;

        #endregion

        #region Getter/Setter

        public int IdLivello { get { return idlivello; } set { idlivello = value; OnPropertyChanged("IdLivello"); } }
        public string CodiceLivello { get { return codicelivello; } set { codicelivello = value; OnPropertyChanged("CodiceLivello"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Progressivo and Ordine are auto-properties, so unlike the others they raise no change
        /// notification, and a view bound to them does not refresh when code assigns them.
        /// </summary>
        public int Progressivo { get; set; }
        public int Ordine { get; set; }
        /// <summary>
        /// This notification fires only when the whole collection is replaced. Adds and removes
        /// inside the ObservableCollection are reported by the collection's own CollectionChanged
        /// event.
        /// </summary>
        public ObservableCollection<Minimo> ListaMinimi { get { return listaminimi; } set { listaminimi = value; OnPropertyChanged("ListaMinimi"); } }
        /// <summary>
        /// A List&lt;int&gt; raises no events on Add or Remove, so changes to its contents reach
        /// bound views only when a new list is assigned here.
        /// </summary>
        public List<int> ListaElementi { get { return listaelementi; } set { listaelementi = value; OnPropertyChanged("ListaElementi"); } }

        #endregion
    }

    /// <summary>
    /// A plain data holder outside ZENRELORModel, so its setters raise no change notification and
    /// it has no validation.
    /// </summary>
    public class Province
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAuto { get; set; }
    }

    /// <summary>
    /// A surcharge row that pairs a type id and description with a contract link and a value. Both
    /// the link and the value are nullable, so an unset entry holds null rather than 0.
    /// </summary>
    public class Maggiorazioni : ZENRELORModel, IDataErrorInfo
    {
        public Maggiorazioni()
            : base()
        { }

        #region Variabili Locali

        private int idtipimaggiorazione;
        private string descrizione;
        private int? idcontrattimaggiorazioni;
        private decimal? valore;

        #endregion

        #region Getter/Setter

        public int IdTipiMaggiorazione
        {
            get { return idtipimaggiorazione; }
            set { idtipimaggiorazione = value; OnPropertyChanged("IdTipiMaggiorazione"); }
        }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdContrattiMaggiorazioni
        {
            get { return idcontrattimaggiorazioni; }
            set { idcontrattimaggiorazioni = value; OnPropertyChanged("IdContrattiMaggiorazioni"); }
        }
        /// <summary>
        /// By the same reckoning as the note on Vocipagacalcoli.Valore, 3 integer and 2 decimal
        /// digits cap this at 999.99. The indexer below does not check it.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        /// <summary>
        /// Always null, so no object-level error is ever reported and only per-column results from
        /// the indexer reach the binding.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Has no rules: every call sets IsValid back to true and returns null for any column name,
        /// so a surcharge never fails validation.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;

                return Err;
            }
        }

        #endregion

    }

    /// <summary>
    /// An apprenticeship scheme for one contract. Bridator periods hang off ListaDecorrenze, and each
    /// period holds bridator own seniority steps.
    /// </summary>
    public class Apprendistato : ZENRELORModel, IDataErrorInfo
    {
        public Apprendistato()
            : base()
        { }

        #region Variabili Locali

        private int id;
        private string descrizione;
        private int idcontratto;
        private ObservableCollection<ApprendistatoDecorrenze> listadecorrenze;

        #endregion

        #region Getter/Setter

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int IdContratto { get { return idcontratto; } set { idcontratto = value; OnPropertyChanged("IdContratto"); } }
        /// <summary>
        /// Stays null until assigned, because the constructor creates no collection. Each period in
        /// it carries its own ListaAnzianita.
        /// </summary>
        public ObservableCollection<ApprendistatoDecorrenze> ListaDecorrenze { get { return listadecorrenze; } set { listadecorrenze = value; OnPropertyChanged("ListaDecorrenze"); } }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Descrizione is the only required field. IsValid turns false whenever it is null or
        /// empty, whatever column is asked, but the message comes back only for "Descrizione". With
        /// an empty Descrizione, asking for "IdContratto" returns null yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;
                string ErrMsgRequired = "Campo obbligatorio";

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") Err = ErrMsgRequired;
                }
                return Err;
            }
        }

        /// <summary>
        /// MemberwiseClone makes a shallow copy. Id, Descrizione and IdContratto are copied, but
        /// the clone shares the same ListaDecorrenze instance, so periods added to or removed from
        /// one show up in the other.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }

        #endregion
    }

    /// <summary>
    /// One period of an apprenticeship scheme. It points back to its scheme through IdApprendistato
    /// and holds its seniority steps in ListaAnzianita.
    /// </summary>
    public class ApprendistatoDecorrenze : ZENRELORModel, IDataErrorInfo
    {
        public ApprendistatoDecorrenze()
           : base()
        { }

        #region Variabili Locali

        private int id;
        private int idapprendistato;
        private DateTime decorrenza;
        /// <summary>
        /// A byte, so Durata runs from 0 to 255, and the indexer treats 0 as not filled in.
        /// </summary>
        private byte durata;
        private int idlivello;
        private ObservableCollection<ApprendistatoAnzianita> listaanzianita;

        #endregion

        #region Getter/Setter

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdApprendistato { get { return idapprendistato; } set { idapprendistato = value; OnPropertyChanged("IdApprendistato"); } }
        public DateTime Decorrenza { get { return decorrenza; } set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        public byte Durata { get { return durata; } set { durata = value; OnPropertyChanged("Durata"); } }
        public int IdLivello { get { return idlivello; } set { idlivello = value; OnPropertyChanged("IdLivello"); } }
        /// <summary>
        /// Null until assigned, since the constructor does not create it. Code adding steps must
        /// first set a collection here.
        /// </summary>
        public ObservableCollection<ApprendistatoAnzianita> ListaAnzianita { get { return listaanzianita; } set { listaanzianita = value; OnPropertyChanged("ListaAnzianita"); } }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Two required rules, Durata and IdLivello, and each takes 0 as unset. The rules clear
        /// IsValid independently, so a new period with both at 0 leaves IsValid false for any
        /// column. Asking for "Durata" returns the message, while asking for "Decorrenza" returns
        /// null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;
                string ErrMsgRequired = "Campo obbligatorio";

                if (Durata == 0)
                {
                    IsValid = false;
                    if (columnName == "Durata") Err = ErrMsgRequired;
                }
                if (IdLivello == 0)
                {
                    IsValid = false;
                    if (columnName == "IdLivello") Err = ErrMsgRequired;
                }
                return Err;
            }
        }

        #endregion
    }

    /// <summary>
    /// One seniority step inside a period. MeseAnzianita gives its month, PercentualeRol an
    /// optional percentage, and three numbered slots each pair an element id, a type code, a level
    /// id and a value.
    /// </summary>
    public class ApprendistatoAnzianita : ZENRELORModel, IDataErrorInfo
    {
        public ApprendistatoAnzianita()
           : base()
        { }

        #region Variabili Locali

        private int id;
        private int idapprendistatodecorrenze;
        /// <summary>
        /// A byte, so 0 to 255 months. The indexer counts 0 as missing.
        /// </summary>
        private byte meseanzianita;
        private byte? percentualerol;
        private int? idelemento1;
        private string tipo1;
        private int? idlivello1;
        private decimal valore1;
        private int? idelemento2;
        private string tipo2;
        private int? idlivello2;
        private decimal? valore2;
        private int? idelemento3;
        private string tipo3;
        private int? idlivello3;
        private decimal? valore3;

        #endregion

        #region Getter/Setter

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdApprendistatoDecorrenze { get { return idapprendistatodecorrenze; } set { idapprendistatodecorrenze = value; OnPropertyChanged("IdApprendistatoDecorrenze"); } }
        public byte MeseAnzianita { get { return meseanzianita; } set { meseanzianita = value; OnPropertyChanged("MeseAnzianita"); } }
        /// <summary>
        /// A nullable byte: null means no percentage, and set values range from 0 to 255.
        /// </summary>
        public byte? PercentualeRol { get { return percentualerol; } set { percentualerol = value; OnPropertyChanged("PercentualeRol"); } }
        public int? IdElemento1 { get { return idelemento1; } set { idelemento1 = value; OnPropertyChanged("IdElemento1"); } }
        public string Tipo1 { get { return tipo1; } set { tipo1 = value; OnPropertyChanged("Tipo1"); } }
        public int? IdLivello1 { get { return idlivello1; } set { idlivello1 = value; OnPropertyChanged("IdLivello1"); } }
        /// <summary>
        /// Valore1 is a plain decimal that defaults to 0, while Valore2 and Valore3 are nullable.
        /// Only the first slot therefore always carries a number. Each value is marked with 4
        /// integer and 2 decimal digits.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Valore1 { get { return valore1; } set { valore1 = value; OnPropertyChanged("Valore1"); } }
        public int? IdElemento2 { get { return idelemento2; } set { idelemento2 = value; OnPropertyChanged("IdElemento2"); } }
        public string Tipo2 { get { return tipo2; } set { tipo2 = value; OnPropertyChanged("Tipo2"); } }
        public int? IdLivello2 { get { return idlivello2; } set { idlivello2 = value; OnPropertyChanged("IdLivello2"); } }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore2 { get { return valore2; } set { valore2 = value; OnPropertyChanged("Valore2"); } }
        public int? IdElemento3 { get { return idelemento3; } set { idelemento3 = value; OnPropertyChanged("IdElemento3"); } }
        public string Tipo3 { get { return tipo3; } set { tipo3 = value; OnPropertyChanged("Tipo3"); } }
        public int? IdLivello3 { get { return idlivello3; } set { idlivello3 = value; OnPropertyChanged("IdLivello3"); } }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore3 { get { return valore3; } set { valore3 = value; OnPropertyChanged("Valore3"); } }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Only MeseAnzianita is required and none of the three slots is checked, so a step with
        /// every slot empty still passes once the month is above 0.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;
                string ErrMsgRequired = "Campo obbligatorio";

                if (MeseAnzianita == 0)
                {
                    IsValid = false;
                    if (columnName == "MeseAnzianita") Err = ErrMsgRequired;
                }
                return Err;
            }
        }

        #endregion
    }

    /// <summary>
    /// A pay item with bridator tax and contribution flags. Almost every flag is a nullable bool, so
    /// null (never set) stays distinct from false.
    /// </summary>
    public class Vocipaga : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Presets Tipo "M", TipoCompetenza "C" and TipoAnzianita "A" through their setters, so
        /// each raises a change notification. Because Tipo is preset, its required rule already
        /// passes. Codice at 0 and a null Descrizione still keep IsValid false until they are
        /// filled in.
        /// </summary>
        public Vocipaga()
            : base()
        {
            // The field is already null at this point, so this assignment only adds a change
            // notification for TipoVoceAutomatica.
            TipoVoceAutomatica = null;
            Tipo = "M";
            TipoCompetenza = "C";
            TipoAnzianita = "A";
        }

        #region Variabili Locali

        private int id;
        private int? idcontratto;
        private short codice;
        private string descrizione;
        private string tipo;
        private string tipocompetenza;
        private short? registro;
        private string tipoanzianita;
        private string quadrodm;
        private string codicedm;
        private bool? swesclusionestampa;
        private short? vocerichiamata;
        private short? tipoimponibilprinevane;
        private short? percentualeimponibilprinevane;
        private bool? swimponibile1;
        private bool? swimponibile2;
        private bool? swimponibile3;
        private bool? swimponibile4;
        private bool? swimponibile5;
        private bool? swimponibile6;
        private short? tipoimponibilefiscale;
        private short? percentualeimponibilefiscale;
        private decimal? limitediaria;
        private bool? swdetassazionepremi;
        private decimal? esenzionegiornaliera;
        private bool? swretribuzioniaccessorieinpdap;
        private bool? swimponibilemalattia;
        private bool? swforzaturadisoccupazione;
        private short? tipomoltiplicatore;
        private string tipovoceautomatica;
        private int? collegamentopresenze;
        private int? collegamentoelemento;
        private int? collegamentomaggiorazione;
        private decimal? percentualeretribuzione;
        private string prospettocontabilesezione;
        private short? prospettocontabilerigo;
        private bool? prospettocontabilesottrazione;
        private string tiporetribuzioneenpals;
        private bool? swrimborsispese;
        private bool? swrimborsispesesoggettiirap;
        private int? idbancaore;
        private string bancaoretipo;
        private string tiporetribuzionepm;
        private bool swcontrattostandard;
        private decimal? percentualeaccantonamento;
        /// <summary>
        /// A plain bool, unlike the nullable flags around it, so it is always true or false and
        /// never null.
        /// </summary>
        private bool selezionato;
        private decimal? collegamentooregiornaliere;
        private string tiporetribuzioniaccessorie;
        private bool? swbonuscarburante;
        private bool? swfringebenefits;
        private bool? swdetassazionemance;
        private bool? swdetassazioneturismo;
        private bool? swcompensosportivo;
        private bool? swesclusioneesonerol2342021;
        #endregion

        #region Getter/Setter

        /// <summary>
        /// Every setter passes bridator own property name as a literal. Renaming a property without
        /// updating that string silently stops bound views from refreshing. This includes the
        /// lowercase "sw" prefix on the flag properties.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// A null here is what makes swContrattoStandard read as true.
        /// </summary>
        public int? IdContratto { get { return idcontratto; } set { idcontratto = value; OnPropertyChanged("IdContratto"); } }
        public short Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// Marked with a limit of 30. The indexer only checks that Descrizione is not null or
        /// empty, not its length.
        /// </summary>
        [LunghezzaMax(30)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        [LunghezzaMax(1)]
        public string TipoCompetenza { get { return tipocompetenza; } set { tipocompetenza = value; OnPropertyChanged("TipoCompetenza"); } }
        public short? Registro { get { return registro; } set { registro = value; OnPropertyChanged("Registro"); } }
        [LunghezzaMax(1)]
        public string TipoAnzianita
        {
            get { return tipoanzianita; }
            set { tipoanzianita = value; OnPropertyChanged("TipoAnzianita"); }
        }
        [LunghezzaMax(1)]
        public string QuadroDm { get { return quadrodm; } set { quadrodm = value; OnPropertyChanged("QuadroDm"); } }
        [LunghezzaMax(4)]
        public string CodiceDm { get { return codicedm; } set { codicedm = value; OnPropertyChanged("CodiceDm"); } }
        public bool? swEsclusioneStampa
        {
            get { return swesclusionestampa; }
            set { swesclusionestampa = value; OnPropertyChanged("swEsclusioneStampa"); }
        }
        public short? VoceRichiamata
        {
            get { return vocerichiamata; }
            set { vocerichiamata = value; OnPropertyChanged("VoceRichiamata"); }
        }
        public short? TipoImponibilprineVane
        {
            get { return tipoimponibilprinevane; }
            set { tipoimponibilprinevane = value; OnPropertyChanged("TipoImponibilprineVane"); }
        }
        public short? PercentualeImponibilprineVane
        {
            get { return percentualeimponibilprinevane; }
            set { percentualeimponibilprinevane = value; OnPropertyChanged("PercentualeImponibilprineVane"); }
        }
        /// <summary>
        /// Six numbered taxable flags follow. Each is an independent nullable bool, and no rule in
        /// this class ties them together.
        /// </summary>
        public bool? swImponibile1
        {
            get { return swimponibile1; }
            set { swimponibile1 = value; OnPropertyChanged("swImponibile1"); }
        }
        public bool? swImponibile2
        {
            get { return swimponibile2; }
            set { swimponibile2 = value; OnPropertyChanged("swImponibile2"); }
        }
        public bool? swImponibile3
        {
            get { return swimponibile3; }
            set { swimponibile3 = value; OnPropertyChanged("swImponibile3"); }
        }
        public bool? swImponibile4
        {
            get { return swimponibile4; }
            set { swimponibile4 = value; OnPropertyChanged("swImponibile4"); }
        }
        public bool? swImponibile5
        {
            get { return swimponibile5; }
            set { swimponibile5 = value; OnPropertyChanged("swImponibile5"); }
        }
        public bool? swImponibile6
        {
            get { return swimponibile6; }
            set { swimponibile6 = value; OnPropertyChanged("swImponibile6"); }
        }
        public short? TipoImponibileFiscale
        {
            get { return tipoimponibilefiscale; }
            set { tipoimponibilefiscale = value; OnPropertyChanged("TipoImponibileFiscale"); }
        }
        public short? PercentualeImponibileFiscale
        {
            get { return percentualeimponibilefiscale; }
            set { percentualeimponibilefiscale = value; OnPropertyChanged("PercentualeImponibileFiscale"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? LimiteDiaria
        {
            get { return limitediaria; }
            set { limitediaria = value; OnPropertyChanged("LimiteDiaria"); }
        }
        public bool? swDetassazionePremi
        {
            get { return swdetassazionepremi; }
            set { swdetassazionepremi = value; OnPropertyChanged("swDetassazionePremi"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? EsenzioneGiornaliera
        {
            get { return esenzionegiornaliera; }
            set { esenzionegiornaliera = value; OnPropertyChanged("EsenzioneGiornaliera"); }
        }
        public bool? swRetribuzioniAccessorieInpdap
        {
            get { return swretribuzioniaccessorieinpdap; }
            set
            {
                swretribuzioniaccessorieinpdap = value;
                OnPropertyChanged("swRetribuzioniAccessorieInpdap");
            }
        }
        public bool? swImponibileMalattia
        {
            get { return swimponibilemalattia; }
            set
            {
                swimponibilemalattia = value;
                OnPropertyChanged("swImponibileMalattia");
            }
        }
        public bool? swForzaturaDisoccupazione
        {
            get { return swforzaturadisoccupazione; }
            set { swforzaturadisoccupazione = value; OnPropertyChanged("swForzaturaDisoccupazione"); }
        }
        public short? TipoMoltiplicatore
        {
            get { return tipomoltiplicatore; }
            set { tipomoltiplicatore = value; OnPropertyChanged("TipoMoltiplicatore"); }
        }
        [LunghezzaMax(1)]
        public string TipoVoceAutomatica
        {
            get { return tipovoceautomatica; }
            set { tipovoceautomatica = value; OnPropertyChanged("TipoVoceAutomatica"); }
        }
        public int? CollegamentoPresenze
        {
            get { return collegamentopresenze; }
            set { collegamentopresenze = value; OnPropertyChanged("CollegamentoPresenze"); }
        }
        public int? CollegamentoElemento
        {
            get { return collegamentoelemento; }
            set { collegamentoelemento = value; OnPropertyChanged("CollegamentoElemento"); }
        }
        public int? CollegamentoMaggiorazione
        {
            get { return collegamentomaggiorazione; }
            set { collegamentomaggiorazione = value; OnPropertyChanged("CollegamentoMaggiorazione"); }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeRetribuzione
        {
            get { return percentualeretribuzione; }
            set { percentualeretribuzione = value; OnPropertyChanged("PercentualeRetribuzione"); }
        }
        [LunghezzaMax(3)]
        public string ProspettoContabileSezione
        {
            get { return prospettocontabilesezione; }
            set { prospettocontabilesezione = value; OnPropertyChanged("ProspettoContabileSezione"); }
        }
        public short? ProspettoContabileRigo
        {
            get { return prospettocontabilerigo; }
            set { prospettocontabilerigo = value; OnPropertyChanged("ProspettoContabileRigo"); }
        }
        public bool? ProspettoContabileSottrazione
        {
            get { return prospettocontabilesottrazione; }
            set { prospettocontabilesottrazione = value; OnPropertyChanged("ProspettoContabileSottrazione"); }
        }
        /// <summary>
        /// Unlike the one-character codes nearby, this string and TipoRetribuzioniAccessorie carry
        /// no LunghezzaMax mark.
        /// </summary>
        public string TipoRetribuzioneEnpals
        {
            get { return tiporetribuzioneenpals; }
            set { tiporetribuzioneenpals = value; OnPropertyChanged("TipoRetribuzioneEnpals"); }
        }
        public bool? swRimborsiSpese
        {
            get { return swrimborsispese; }
            set { swrimborsispese = value; OnPropertyChanged("swRimborsiSpese"); }
        }
        public bool? swRimborsiSpeseSoggettiIrap
        {
            get { return swrimborsispesesoggettiirap; }
            set
            {
                swrimborsispesesoggettiirap = value;
                OnPropertyChanged("swRimborsiSpeseSoggettiIrap");
            }
        }
        public int? IdBancaOre
        {
            get { return idbancaore; }
            set { idbancaore = value; OnPropertyChanged("IdBancaOre"); }
        }
        [LunghezzaMax(1)]
        public string BancaOreTipo
        {
            get { return bancaoretipo; }
            set { bancaoretipo = value; OnPropertyChanged("BancaOreTipo"); }
        }
        [LunghezzaMax(1)]
        public string TipoRetribuzionePM
        {
            get { return tiporetribuzionepm; }
            set { tiporetribuzionepm = value; OnPropertyChanged("TipoRetribuzionePM"); }
        }
        /// <summary>
        /// Derived on read: the getter returns true exactly when IdContratto is null. IdContratto =
        /// 12 reads false, and IdContratto = null reads true.
        /// </summary>
        public bool swContrattoStandard
        {
            get
            {
                return !IdContratto.HasValue;
            }
            set { swcontrattostandard = value; }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeAccantonamento
        {
            get { return percentualeaccantonamento; }
            set { percentualeaccantonamento = value; OnPropertyChanged("PercentualeAccantonamento"); }
        }
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }
        /// <summary>
        /// Unlike the other Collegamento links, which are int ids, this one is a nullable decimal.
        /// </summary>
        public decimal? CollegamentoOreGiornaliere
        {
            get { return collegamentooregiornaliere; }
            set { collegamentooregiornaliere = value; OnPropertyChanged("CollegamentoOreGiornaliere"); }
        }
        public string TipoRetribuzioniAccessorie
        {
            get { return tiporetribuzioniaccessorie; }
            set { tiporetribuzioniaccessorie = value; OnPropertyChanged("TipoRetribuzioniAccessorie"); }
        }
        /// <summary>
        /// Fuel bonus and fringe benefits exclude each other. Setting this flag to true while
        /// swFringeBenefits is true clears that flag through bridator own setter, so bound views are
        /// told about both changes.
        /// </summary>
        public bool? swBonusCarburante
        {
            get { return swbonuscarburante; }
            set
            {
                // The field is written before the check. The other setter is then called with
                // false, and that keeps bridator own check from firing back, so the two setters cannot
                // recurse.
                swbonuscarburante = value;
                if (swbonuscarburante == true && swfringebenefits == true)
                    swFringeBenefits = false;
                OnPropertyChanged("swBonusCarburante");
            }
        }
        /// <summary>
        /// Mirrors swBonusCarburante. With the bonus true, setting this to true calls
        /// swBonusCarburante with false: that setter writes false, skips its own check and raises
        /// "swBonusCarburante", and only then does this setter raise "swFringeBenefits". The
        /// cleared flag is therefore announced before the one just set. Setting false or null
        /// leaves the other flag as it is.
        /// </summary>
        public bool? swFringeBenefits
        {
            get { return swfringebenefits; }
            set
            {
                swfringebenefits = value;
                if (swbonuscarburante == true && swfringebenefits == true)
                    swBonusCarburante = false;
                OnPropertyChanged("swFringeBenefits");
            }
        }
        public bool? swDetassazioneMance
        {
            get { return swdetassazionemance; }
            set { swdetassazionemance = value; OnPropertyChanged("swDetassazioneMance"); }
        }
        public bool? swDetassazioneTurismo
        {
            get { return swdetassazioneturismo; }
            set { swdetassazioneturismo = value; OnPropertyChanged("swDetassazioneTurismo"); }
        }
        public bool? swCompensoSportivo
        {
            get { return swcompensosportivo; }
            set { swcompensosportivo = value; OnPropertyChanged("swCompensoSportivo"); }
        }
        public bool? swEsclusioneEsoneroL2342021
        {
            get { return swesclusioneesonerol2342021; }
            set { swesclusioneesonerol2342021 = value; OnPropertyChanged("swEsclusioneEsoneroL2342021"); }
        }

        /// <summary>
        /// Always null, so errors surface only per column through the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Three required rules: Codice must not be 0, and Descrizione and Tipo must not be null or
        /// empty. IsValid ends true only when all three pass. With Codice 0 and the rest filled,
        /// asking for "Descrizione" returns null but leaves IsValid false, while asking for
        /// "Codice" returns the required-field message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;
                string ErrMsgRequired = "Campo obbligatorio";

                if (Codice == 0)
                {
                    IsValid = false;
                    if (columnName == "Codice") Err = ErrMsgRequired;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") Err = ErrMsgRequired;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") Err = ErrMsgRequired;
                }
                return Err;
            }
        }

        #endregion

        /// <summary>
        /// Shallow copy through MemberwiseClone. Every field declared in this class is a value type
        /// or a string, so edits to the clone's fields do not touch the original's.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }
    }

    /// <summary>
    /// One calculation row of a pay item, tied to it by IdVoce and numbered by Progressivo. Tipo,
    /// TipoValore and Operazione are one-character codes. There is no constructor, so a new row
    /// starts with every field at 0 or null.
    /// </summary>
    public class Vocipagacalcoli : ZENRELORModel, IDataErrorInfo
    {
        #region Variabili Locali
   
        private int id;
        private int idvoce;
        private string tipo;
        private short progressivo;
        private string tipovalore;
        private decimal valore;
        private string operazione;

        #endregion

        #region Getter/Setter
        /// <summary>
        /// Id is not among the required fields, so a new row with Id 0 can still validate once the
        /// six checked fields are set.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdVoce { get { return idvoce; } set { idvoce = value; OnPropertyChanged("IdVoce"); } }
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        public short Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }
        [LunghezzaMax(1)]
        public string TipoValore { get { return tipovalore; } set { tipovalore = value; OnPropertyChanged("TipoValore"); } }
        [CifreIntere(7)] //NOTA BENE
                         //In questo caso è stato necessario aumentare il numero di cifre intere perchè è venuta fuori
                         //la richiesta di gestire gli P.O. come operazioni mensili e quindi avere un tetto massimo
                         //di 9999999,99
        [CifreDecimali(2)]
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged("Valore"); } }
        [LunghezzaMax(1)]
        public string Operazione { get { return operazione; } set { operazione = value; OnPropertyChanged("Operazione"); } }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// All six checked fields are required, so a freshly created row sets IsValid false for any
        /// column asked. Progressivo and Valore count as missing only when they equal 0, so
        /// negative numbers pass while zero never does.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Err = null;
                string ErrMsgRequired = "Campo obbligatorio";

                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoce") Err = ErrMsgRequired;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") Err = ErrMsgRequired;
                }
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo") Err = ErrMsgRequired;
                }
                if (string.IsNullOrEmpty(TipoValore))
                {
                    IsValid = false;
                    if (columnName == "TipoValore") Err = ErrMsgRequired;
                }
                // Decimal equality ignores scale, so 0.00 compares equal to 0 and is rejected as
                // well.
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore") Err = ErrMsgRequired;
                }
                if (string.IsNullOrEmpty(Operazione))
                {
                    IsValid = false;
                    if (columnName == "Operazione") Err = ErrMsgRequired;
                }
                return Err;
            }
        }
        #endregion
    }
}
