/*
 * Holds binding models for season discounts, charges, services with department quotas, departments
 * and period rows. It also holds the flat row shapes used by printed reports, and packages with
 * their charge lines. Types with backing fields store each value and then call the inherited
 * OnPropertyChanged with the property name; types built from auto-properties only carry values.
 * Pacchetti owns an observable list of Pacchettiaddebiti, and each charge line refers to its
 * service and department both by id and by object. Pacchetti and Pacchettiaddebiti implement
 * IDataErrorInfo and recompute the inherited IsValid flag on every indexer lookup.
 */
using Libreria;
using Main;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using UserControls;
using System.Windows;
using Controlli;
using System.Windows.Forms;
using LibreriaHotel.MttModels;

namespace CtrHotel.Model
{
    #region Anagrafiche

    /// <summary>
    /// Discount or supplement row linked by integer ids to a season (IdCtrHotelStagioni) and to a
    /// Scontisupplementi entry (IdScontiSupplementi). DescrizioneSconto is stored beside the id,
    /// and nothing in this class keeps the two in step.
    /// </summary>
    public class Ctrhotelsconti : ZENRELORModel
    {
        private int id;
        private int idctrhotelstagioni;
        private int idscontisupplementi;
        private string descrizionesconto;
        /// <summary>
        /// Non-nullable, so an unset amount reads as 0 rather than null, unlike the nullable Valore
        /// of Ctrhoteladdebiti.
        /// </summary>
        private decimal valore;
        /// <summary>
        /// Both date bounds are nullable. Nothing in this class checks that either one is set or
        /// that the start comes before the end.
        /// </summary>
        private DateTime? datascontoinizio;
        private DateTime? datascontofine;
        private int? minimonotti;
        private int? giornianticipo;
        private int? giornoinizio;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                // Setters never compare the old and new values, so every assignment calls
                // OnPropertyChanged, even when the value is unchanged.
                OnPropertyChanged(nameof(Id));
            }
        }

        public int IdCtrHotelStagioni
        {
            get => idctrhotelstagioni;
            set
            {
                idctrhotelstagioni = value;
                OnPropertyChanged(nameof(IdCtrHotelStagioni));
            }
        }

        public int IdScontiSupplementi
        {
            get => idscontisupplementi;
            set
            {
                idscontisupplementi = value;
                OnPropertyChanged(nameof(IdScontiSupplementi));
            }
        }


        public string DescrizioneSconto
        {
            get => descrizionesconto;
            set
            {
                descrizionesconto = value;
                OnPropertyChanged(nameof(DescrizioneSconto));
            }
        }

        /// <summary>
        /// The attribute pair declares 3 integer and 2 decimal digits; this class only declares
        /// them and applies no check of its own.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get => valore;
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        public DateTime? DataScontoInizio
        {
            get => datascontoinizio;
            set
            {
                datascontoinizio = value;
                OnPropertyChanged(nameof(DataScontoInizio));
            }
        }

        public DateTime? DataScontoFine
        {
            get => datascontofine;
            set
            {
                datascontofine = value;
                OnPropertyChanged(nameof(DataScontoFine));
            }
        }

        /// <summary>
        /// MinimoNotti, GiorniAnticipo and GiornoInizio are nullable, so null stays distinct from
        /// 0.
        /// </summary>
        [CifreIntere(2)]
        public int? MinimoNotti
        {
            get => minimonotti;
            set
            {
                minimonotti = value;
                OnPropertyChanged(nameof(MinimoNotti));
            }
        }

        [CifreIntere(3)]
        public int? GiorniAnticipo
        {
            get => giornianticipo;
            set
            {
                giornianticipo = value;
                OnPropertyChanged(nameof(GiorniAnticipo));
            }
        }

        [CifreIntere(3)]
        public int? GiornoInizio
        {
            get => giornoinizio;
            set
            {
                giornoinizio = value;
                OnPropertyChanged(nameof(GiornoInizio));
            }
        }

    }

    /// <summary>
    /// Charge row for a season. It points to a service by IdServizi and to a department by
    /// IdReparti, and stores a description string beside each id.
    /// </summary>
    public class Ctrhoteladdebiti : ZENRELORModel
    {
        private int id;
        private int idctrhotelstagioni;
        private int idservizi;
        private string descrizioneservizio;
        /// <summary>
        /// Because the type is byte?, Giorno, Periodicita and Quantita are limited to null or 0
        /// through 255, whatever digit count the attributes declare.
        /// </summary>
        private byte? giorno;
        private byte? periodicita;
        /// <summary>
        /// Nullable here, so a charge can lack an amount, while Ctrhotelsconti.Valore always holds
        /// a number.
        /// </summary>
        private decimal? valore;
        private string tipo;
        private string addebito;
        private byte? quantita;
        private int idreparti;
        private string descrizionereparto;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        public int IdCtrHotelStagioni
        {
            get => idctrhotelstagioni;
            set
            {
                idctrhotelstagioni = value;
                OnPropertyChanged(nameof(IdCtrHotelStagioni));
            }
        }

        public int IdServizi
        {
            get => idservizi;
            set
            {
                idservizi = value;
                OnPropertyChanged(nameof(IdServizi));
            }
        }

        public string DescrizioneServizio
        {
            get => descrizioneservizio;
            set
            {
                descrizioneservizio = value;
                OnPropertyChanged(nameof(DescrizioneServizio));
            }
        }

        [CifreIntere(2)]
        public byte? Giorno
        {
            get => giorno;
            set
            {
                giorno = value;
                OnPropertyChanged(nameof(Giorno));
            }
        }

        /// <summary>
        /// Declared as one integer digit, yet the byte type by itself allows values up to 255.
        /// </summary>
        [CifreIntere(1)]
        public byte? Periodicita
        {
            get => periodicita;
            set
            {
                periodicita = value;
                OnPropertyChanged(nameof(Periodicita));
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get => valore;
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        /// <summary>
        /// Tipo and Addebito are each declared one character long through LunghezzaMax(1); their
        /// allowed codes are not defined in this file.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        [LunghezzaMax(1)]
        public string Addebito
        {
            get => addebito;
            set
            {
                addebito = value;
                OnPropertyChanged(nameof(Addebito));
            }
        }

        /// <summary>
        /// Unlike the other byte fields, Quantita has no digit attribute; its range comes only from
        /// the byte type.
        /// </summary>
        public byte? Quantita
        {
            get => quantita;
            set
            {
                quantita = value;
                OnPropertyChanged(nameof(Quantita));
            }
        }

        /// <summary>
        /// Non-nullable int, so a row without a department reads 0.
        /// </summary>
        public int IdReparti
        {
            get => idreparti;
            set
            {
                idreparti = value;
                OnPropertyChanged(nameof(IdReparti));
            }
        }

        public string DescrizioneReparto
        {
            get => descrizionereparto;
            set
            {
                descrizionereparto = value;
                OnPropertyChanged(nameof(DescrizioneReparto));
            }
        }
    }

    /// <summary>
    /// Lookup row with a code and a description; Ctrhotelsconti refers to it through
    /// IdScontiSupplementi.
    /// </summary>
    public class Scontisupplementi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Codice
        /// </summary>
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        /// <summary>
        /// Descrizione
        /// </summary>
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
    }

    /// <summary>
    /// Service with bridator department quotas. The htlsw flags are nullable, so null is distinct from
    /// false and readers must decide how to treat it.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// Unlike most text fields in this file, htlTipoServizio and htlTipoPrezzo carry no
        /// LunghezzaMax attribute.
        /// </summary>
        private string htltiposervizio;
        private string htltipoprezzo;
        private bool? htlswincidenzasalabreakfast;
        private bool? htlswincidenzasalalunch;
        private bool? htlswincidenzasaladinner;
        private bool? htlswaddebitopersona;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Codice
        /// </summary>
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        /// <summary>
        /// Descrizione
        /// </summary>
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// Tipo servizio (Varchar(1))
        /// </summary>
        public string htlTipoServizio
        {
            get => htltiposervizio;
            set
            {
                htltiposervizio = value;
                OnPropertyChanged(nameof(htlTipoServizio));
            }
        }

        /// <summary>
        /// Tipo prezzo (Varchar(1))
        /// </summary>
        public string htlTipoPrezzo
        {
            get => htltipoprezzo;
            set
            {
                htltipoprezzo = value;
                OnPropertyChanged(nameof(htlTipoPrezzo));
            }
        }

        /// <summary>
        /// Indica se il servizio incida sul conto sala in caso di Breakfast (Boolean)
        /// </summary>
        public bool? htlswIncidenzaSalaBreakfast
        {
            get => htlswincidenzasalabreakfast;
            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged(nameof(htlswIncidenzaSalaBreakfast));
            }
        }

        /// <summary>
        /// Indica se il servizio incida sul conto sala in caso di Lunch (Boolean)
        /// </summary>
        public bool? htlswIncidenzaSalaLunch
        {
            get => htlswincidenzasalalunch;
            set
            {
                htlswincidenzasalalunch = value;
                OnPropertyChanged(nameof(htlswIncidenzaSalaLunch));
            }
        }

        /// <summary>
        /// Indica se il servizio incida sul conto sala in caso di Dinner (Boolean)
        /// </summary>
        public bool? htlswIncidenzaSalaDinner
        {
            get => htlswincidenzasaladinner;
            set
            {
                htlswincidenzasaladinner = value;
                OnPropertyChanged(nameof(htlswIncidenzaSalaDinner));
            }
        }

        /// <summary>
        /// Indica se il servizio si addebiti per ogni persona (Boolean)
        /// </summary>
        public bool? htlswAddebitoPersona
        {
            get => htlswaddebitopersona;
            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged(nameof(htlswAddebitoPersona));
            }
        }

        /// <summary>
        /// Quote del servizio
        /// </summary>
        public ObservableCollection<Serviziquote> Quote { get; set; }

        /// <summary>
        /// Creates an empty Quote collection up front, so callers can add quotas without a null
        /// check. Quote is an auto-property, so replacing the whole collection later calls no
        /// OnPropertyChanged. Adding or removing items still raises the collection's own
        /// notifications.
        /// </summary>
        public Servizi()
        {
            Quote = new ObservableCollection<Serviziquote>();
        }
    }

    /// <summary>
    /// Plain value holder that does not derive from ZENRELORModel, so none of its properties call
    /// OnPropertyChanged. Each row stores a service's quotas from DataDecorrenza onward, in two
    /// groups of four numbered departments, and IdServizio ties it to Servizi.Id. Null quotas stay
    /// distinct from zero.
    /// </summary>
    public class Serviziquote
    {
        /// <summary>
        /// Id della tabella servizi quote (Bigint)
        /// </summary>
        public int Id { get; set; }

        /// <summary>
        /// Id della tabella servizi (Int)
        /// </summary>
        public int IdServizio { get; set; }

        /// <summary>
        /// Data di decorrenza (Date)
        /// </summary>
        public DateTime DataDecorrenza { get; set; }

        /// <summary>
        /// Quota reparto 01 (Decimal(2))
        /// </summary>
        public decimal? QuotaReparto01 { get; set; }

        /// <summary>
        /// Quota reparto 02 (Decimal(2))
        /// </summary>
        public decimal? QuotaReparto02 { get; set; }

        /// <summary>
        /// Quota reparto 03 (Decimal(2))
        /// </summary>
        public decimal? QuotaReparto03 { get; set; }

        /// <summary>
        /// Quota reparto 04 (Decimal(2))
        /// </summary>
        public decimal? QuotaReparto04 { get; set; }

        /// <summary>
        /// Quota beverage reparto 01 (Decimal(2))
        /// </summary>
        public decimal? QuotaBeverageReparto01 { get; set; }

        /// <summary>
        /// Quota beverage reparto 02 (Decimal(2))
        /// </summary>
        public decimal? QuotaBeverageReparto02 { get; set; }

        /// <summary>
        /// Quota beverage reparto 03 (Decimal(2))
        /// </summary>
        public decimal? QuotaBeverageReparto03 { get; set; }

        /// <summary>
        /// Quota beverage reparto 04 (Decimal(2))
        /// </summary>
        public decimal? QuotaBeverageReparto04 { get; set; }
    }

    /// <summary>
    /// Department record. TipoProduzione is a non-nullable byte, so a new instance reads 0 until it
    /// is set.
    /// </summary>
    public class Reparti : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private byte tipoproduzione;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Descrizione
        /// </summary>
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// Tipo produzione
        /// </summary>
        public byte TipoProduzione
        {
            get => tipoproduzione;
            set
            {
                tipoproduzione = value;
                OnPropertyChanged(nameof(TipoProduzione));
            }
        }
    }

    /// <summary>
    /// Single-string result row of a period check. It carries no dates or ids of bridator own.
    /// </summary>
    public class Ctrhotelverificaperiodi : ZENRELORModel
    {
        private string periodo;

        public string Periodo
        {
            get => periodo;
            set
            {
                periodo = value;
                OnPropertyChanged(nameof(Periodo));
            }
        }
    }

    /// <summary>
    /// Season period row. Bridator auto-properties raise no PropertyChanged even though it derives from
    /// ZENRELORModel.
    /// </summary>
    public class ListaPeriodi : ZENRELORModel
    {
        /// <summary>
        /// The dates are non-nullable, so a row created without them holds DateTime.MinValue.
        /// </summary>
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int IdStagione { get; set; }
        public string Stagione { get; set; }
    }

    #endregion


    #region Stampe - Warehouse
    #region Stampa Utilizzo
    /// <summary>
    /// Report row for one tipologia, identified by IdTipologia, CodiceTipologia and
    /// DescrizioneTipologia. It holds twelve Impegnate counts and twelve Utilizzate counts, each
    /// group with its own total. The totals are independent properties, so nothing here sums the
    /// numbered columns; whoever fills the row must set them.
    /// </summary>
    public class StampaUtilizzo
    {
        public int IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }

        public int Impegnate01 { get; set; }
        public int Impegnate02 { get; set; }
        public int Impegnate03 { get; set; }
        public int Impegnate04 { get; set; }
        public int Impegnate05 { get; set; }
        public int Impegnate06 { get; set; }
        public int Impegnate07 { get; set; }
        public int Impegnate08 { get; set; }
        public int Impegnate09 { get; set; }
        public int Impegnate10 { get; set; }
        public int Impegnate11 { get; set; }
        public int Impegnate12 { get; set; }
        public int ImpegnateTotale { get; set; }

        public int Utilizzate01 { get; set; }
        public int Utilizzate02 { get; set; }
        public int Utilizzate03 { get; set; }
        public int Utilizzate04 { get; set; }
        public int Utilizzate05 { get; set; }
        public int Utilizzate06 { get; set; }
        public int Utilizzate07 { get; set; }
        public int Utilizzate08 { get; set; }
        public int Utilizzate09 { get; set; }
        public int Utilizzate10 { get; set; }
        public int Utilizzate11 { get; set; }
        public int Utilizzate12 { get; set; }
        public int UtilizzateTotale { get; set; }
    }
    #endregion

    #region Stampa Dettaglio
    /// <summary>
    /// Row of 28 numbered string columns for one tipologia and DataArrivo. The meaning of each
    /// position depends on the code that fills the row, and columns left unset stay null.
    /// </summary>
    public class StampaDettaglio
    {
        public int IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }
        public DateTime DataArrivo { get; set; }

        public string Dettaglio01 { get; set; }
        public string Dettaglio02 { get; set; }
        public string Dettaglio03 { get; set; }
        public string Dettaglio04 { get; set; }
        public string Dettaglio05 { get; set; }
        public string Dettaglio06 { get; set; }
        public string Dettaglio07 { get; set; }
        public string Dettaglio08 { get; set; }
        public string Dettaglio09 { get; set; }
        public string Dettaglio10 { get; set; }
        public string Dettaglio11 { get; set; }
        public string Dettaglio12 { get; set; }
        public string Dettaglio13 { get; set; }
        public string Dettaglio14 { get; set; }
        public string Dettaglio15 { get; set; }
        public string Dettaglio16 { get; set; }
        public string Dettaglio17 { get; set; }
        public string Dettaglio18 { get; set; }
        public string Dettaglio19 { get; set; }
        public string Dettaglio20 { get; set; }
        public string Dettaglio21 { get; set; }
        public string Dettaglio22 { get; set; }
        public string Dettaglio23 { get; set; }
        public string Dettaglio24 { get; set; }
        public string Dettaglio25 { get; set; }
        public string Dettaglio26 { get; set; }
        public string Dettaglio27 { get; set; }
        public string Dettaglio28 { get; set; }
    }
    #endregion

    #region Stampa Riepilogo
    /// <summary>
    /// Three groups of 28 numbered integer columns, Impegnate, Utilizzate and Disponibili, with
    /// matching suffixes. No relation among the groups is computed here; each value is stored as
    /// given, and unset ones read 0.
    /// </summary>
    public class StampaRiepilogo
    {
        public int IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public string DescrizioneTipologia { get; set; }

        public int Impegnate01 { get; set; }
        public int Impegnate02 { get; set; }
        public int Impegnate03 { get; set; }
        public int Impegnate04 { get; set; }
        public int Impegnate05 { get; set; }
        public int Impegnate06 { get; set; }
        public int Impegnate07 { get; set; }
        public int Impegnate08 { get; set; }
        public int Impegnate09 { get; set; }
        public int Impegnate10 { get; set; }
        public int Impegnate11 { get; set; }
        public int Impegnate12 { get; set; }
        public int Impegnate13 { get; set; }
        public int Impegnate14 { get; set; }
        public int Impegnate15 { get; set; }
        public int Impegnate16 { get; set; }
        public int Impegnate17 { get; set; }
        public int Impegnate18 { get; set; }
        public int Impegnate19 { get; set; }
        public int Impegnate20 { get; set; }
        public int Impegnate21 { get; set; }
        public int Impegnate22 { get; set; }
        public int Impegnate23 { get; set; }
        public int Impegnate24 { get; set; }
        public int Impegnate25 { get; set; }
        public int Impegnate26 { get; set; }
        public int Impegnate27 { get; set; }
        public int Impegnate28 { get; set; }

        public int Utilizzate01 { get; set; }
        public int Utilizzate02 { get; set; }
        public int Utilizzate03 { get; set; }
        public int Utilizzate04 { get; set; }
        public int Utilizzate05 { get; set; }
        public int Utilizzate06 { get; set; }
        public int Utilizzate07 { get; set; }
        public int Utilizzate08 { get; set; }
        public int Utilizzate09 { get; set; }
        public int Utilizzate10 { get; set; }
        public int Utilizzate11 { get; set; }
        public int Utilizzate12 { get; set; }
        public int Utilizzate13 { get; set; }
        public int Utilizzate14 { get; set; }
        public int Utilizzate15 { get; set; }
        public int Utilizzate16 { get; set; }
        public int Utilizzate17 { get; set; }
        public int Utilizzate18 { get; set; }
        public int Utilizzate19 { get; set; }
        public int Utilizzate20 { get; set; }
        public int Utilizzate21 { get; set; }
        public int Utilizzate22 { get; set; }
        public int Utilizzate23 { get; set; }
        public int Utilizzate24 { get; set; }
        public int Utilizzate25 { get; set; }
        public int Utilizzate26 { get; set; }
        public int Utilizzate27 { get; set; }
        public int Utilizzate28 { get; set; }

        public int Disponibili01 { get; set; }
        public int Disponibili02 { get; set; }
        public int Disponibili03 { get; set; }
        public int Disponibili04 { get; set; }
        public int Disponibili05 { get; set; }
        public int Disponibili06 { get; set; }
        public int Disponibili07 { get; set; }
        public int Disponibili08 { get; set; }
        public int Disponibili09 { get; set; }
        public int Disponibili10 { get; set; }
        public int Disponibili11 { get; set; }
        public int Disponibili12 { get; set; }
        public int Disponibili13 { get; set; }
        public int Disponibili14 { get; set; }
        public int Disponibili15 { get; set; }
        public int Disponibili16 { get; set; }
        public int Disponibili17 { get; set; }
        public int Disponibili18 { get; set; }
        public int Disponibili19 { get; set; }
        public int Disponibili20 { get; set; }
        public int Disponibili21 { get; set; }
        public int Disponibili22 { get; set; }
        public int Disponibili23 { get; set; }
        public int Disponibili24 { get; set; }
        public int Disponibili25 { get; set; }
        public int Disponibili26 { get; set; }
        public int Disponibili27 { get; set; }
        public int Disponibili28 { get; set; }
    }
    #endregion
    #endregion


    #region Stampe - AmministrazioneCielo

    #region Stampa Periodi
    /// <summary>
    /// Season sheet rows used for printing. These are plain data holders; the ones deriving from
    /// ZENRELORModel still raise no notifications from their auto-properties.
    /// </summary>
    public class SchedaPeriodi
    {
        public int IdStagione { get; set; }
        public string Stagione { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string PoliticaCancellazione { get; set; }
    }
    #endregion

    #region Stampa Stagioni
    /// <summary>
    /// Minimal season row, carrying the same IdStagione and Stagione pair as SchedaPeriodi.
    /// </summary>
    public class SchedaStagioni
    {
        public int IdStagione { get; set; }
        public string Stagione { get; set; }
    }
    #endregion

    #region Stampa Tipologie

    /// <summary>
    /// NumeroCamere and NumeroCamereGarantite are nullable, so a missing count stays null instead
    /// of 0. The row keeps both IdTipologiaListino and IdTipologia.
    /// </summary>
    public class SchedaTipologie
    {
        public int IdStagione { get; set; }
        public int IdTipologiaListino { get; set; }
        public int IdTipologia { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? NumeroCamere { get; set; }
        public int? NumeroCamereGarantite { get; set; }
    }

    #endregion

    #region Stampa Prezzi

    /// <summary>
    /// Every price column is nullable, so an empty price stays null rather than 0.
    /// </summary>
    public class SchedaPrezzi : ZENRELORModel
    {
        public int IdStagione { get; set; }
        public string Tipologia { get; set; }
        public string Arrangiamento { get; set; }
        public decimal? Prezzo1 { get; set; }
        public decimal? PrezzoDUS { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public decimal? Prezzo5 { get; set; }
    }

    #endregion

    #region Stampa Modifiche

    /// <summary>
    /// Unlike the other schede, NumeroCamere here is a non-nullable int, and both dates are
    /// required DateTime values.
    /// </summary>
    public class SchedaModifiche
    {
        public int IdTipologia { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int NumeroCamere { get; set; }
        public string Motivo { get; set; }
    }

    #endregion

    #region Stampa Sconti

    /// <summary>
    /// Flat print form of a discount: as in Ctrhotelsconti, Valore is non-nullable while the dates
    /// and MinimoNotti are nullable.
    /// </summary>
    public class SchedaSconti : ZENRELORModel
    {
        public int IdStagione { get; set; }
        public string CodiceSconto { get; set; }
        public string DescrizioneSconto { get; set; }
        public decimal Valore { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int? MinimoNotti { get; set; }
    }

    #endregion

    #region Stampa Addebiti

    /// <summary>
    /// Flat print form of a charge, with the same nullable byte fields and one-character code
    /// strings as Ctrhoteladdebiti, plus DescrizioneReparto.
    /// </summary>
    public class SchedaAddebiti : ZENRELORModel
    {
        public int IdStagione { get; set; }
        public string CodiceAddebito { get; set; }
        public string DescrizioneAddebito { get; set; }
        public byte? Giorno { get; set; }
        public byte? Periodicita { get; set; }
        public byte? Quantita { get; set; }
        public decimal? Valore { get; set; }
        public string Tipo { get; set; }
        public string Addebito { get; set; }
        public string DescrizioneReparto { get; set; }
    }

    #endregion
    #endregion

    #region Pacchetti

    /// <summary>
    /// Package header that owns a list of charge lines. Only Descrizione is checked by the indexer;
    /// IdAziende is a short with no rule.
    /// </summary>
    public class Pacchetti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idaziende;
        private string descrizione;
        private ObservableCollection<Pacchettiaddebiti> listaaddebiti;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        public short IdAziende
        {
            get => idaziende;
            set
            {
                idaziende = value;
                OnPropertyChanged(nameof(IdAziende));
            }
        }

        /// <summary>
        /// Descrizione is the one required field of the package and is declared up to 50 characters
        /// long.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        /// <summary>
        /// The constructor assigns through the ListaAddebiti property, so OnPropertyChanged is
        /// called once during construction. A new package therefore starts with an empty, non-null
        /// list.
        /// </summary>
        public Pacchetti()
        {
            ListaAddebiti = new ObservableCollection<Pacchettiaddebiti>();
        }

        /// <summary>
        /// Null means no error for the whole object; messages for each column come from the
        /// indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every lookup and then set by the single Descrizione rule.
                // Asking about any column, even one with no rule, still updates it.
                IsValid = true;
                string errore = "Campo obbligatorio";

                string ret = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    // Only a query for "Descrizione" gets the message; other names return null
                    // even when IsValid ends false.
                    if (columnName == "Descrizione")
                        ret = errore;
                }
                return ret;
            }
        }

        /// <summary>
        /// Assigning a new collection calls OnPropertyChanged with the name ListaAddebiti. Adding
        /// or removing lines notifies through the ObservableCollection itself, not through this
        /// setter.
        /// </summary>
        public ObservableCollection<Pacchettiaddebiti> ListaAddebiti
        {
            get => listaaddebiti;
            set
            {
                listaaddebiti = value;
                OnPropertyChanged(nameof(ListaAddebiti));
            }
        }
    }

    /// <summary>
    /// Charge line of a package. IdPacchetti links it to Pacchetti.Id, and the service and
    /// department are held both as ids and as Servizi and Reparti objects.
    /// </summary>
    public class Pacchettiaddebiti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idpacchetti;
        private int idservizio;
        private int idreparto;
        /// <summary>
        /// Giorno and Quantita are non-nullable, so an untouched line starts at 0, which the
        /// indexer reports as missing.
        /// </summary>
        private int giorno;
        /// <summary>
        /// Durata, Periodicita and Valore are nullable, and no indexer rule checks them, so null
        /// passes.
        /// </summary>
        private int? durata;
        private int? periodicita;
        private decimal quantita;
        private string tipoaddebito;
        private string addebito;
        private decimal? valore;

        /// <summary>
        /// These object references are separate from IdServizio and IdReparto. Setting one does not
        /// update the other, and validation looks only at the ids.
        /// </summary>
        private Servizi servizio;
        private Reparti reparto;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        public int IdPacchetti
        {
            get => idpacchetti;
            set
            {
                idpacchetti = value;
                OnPropertyChanged(nameof(IdPacchetti));
            }
        }

        public int IdServizio
        {
            get => idservizio;
            set
            {
                idservizio = value;
                OnPropertyChanged(nameof(IdServizio));
            }
        }

        public int IdReparto
        {
            get => idreparto;
            set
            {
                idreparto = value;
                OnPropertyChanged(nameof(IdReparto));
            }
        }

        public int Giorno
        {
            get => giorno;
            set
            {
                giorno = value;
                OnPropertyChanged(nameof(Giorno));
            }
        }

        public int? Durata
        {
            get => durata;
            set
            {
                durata = value;
                OnPropertyChanged(nameof(Durata));
            }
        }

        public int? Periodicita
        {
            get => periodicita;
            set
            {
                periodicita = value;
                OnPropertyChanged(nameof(Periodicita));
            }
        }

        /// <summary>
        /// Declared with 4 integer and 2 decimal digits, so fractional quantities such as 1.5 fit;
        /// only an exact 0 fails the required rule.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get => quantita;
            set
            {
                quantita = value;
                OnPropertyChanged(nameof(Quantita));
            }
        }

        [LunghezzaMax(1)]
        public string TipoAddebito
        {
            get => tipoaddebito;
            set
            {
                tipoaddebito = value;
                OnPropertyChanged(nameof(TipoAddebito));
            }
        }

        [LunghezzaMax(1)]
        public string Addebito
        {
            get => addebito;
            set
            {
                addebito = value;
                OnPropertyChanged(nameof(Addebito));
            }
        }

        /// <summary>
        /// Declared with 5 integer and 2 decimal digits, wider than the 3 integer digits of
        /// Ctrhoteladdebiti.Valore.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get => valore;
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        public string Error => null;

        /// <summary>
        /// Required-field check for a charge line. It follows the same pattern as Pacchetti:
        /// IsValid is reset and then recomputed over all six rules on every call, whichever column
        /// is asked for. Each rule only changes the returned message for bridator own column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";

                string ret = null;

                // Zero counts as not chosen, and any nonzero id, even a negative one, passes.
                // Example: a new line with all defaults, queried for "Giorno", returns the message
                // and leaves IsValid false, because IdServizio, IdReparto, Giorno and Quantita are
                // all 0 and both code strings are null.
                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizio")
                        ret = errore;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        ret = errore;
                }
                if (Giorno == 0)
                {
                    IsValid = false;
                    if (columnName == "Giorno")
                        ret = errore;
                }
                // Exact decimal comparison: 0.00 fails, 0.01 passes, and negative quantities also
                // pass.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        ret = errore;
                }
                // Null and "" fail; the one-character limit on these codes is not checked here.
                if (string.IsNullOrEmpty(TipoAddebito))
                {
                    IsValid = false;
                    if (columnName == "TipoAddebito")
                        ret = errore;
                }
                if (string.IsNullOrEmpty(Addebito))
                {
                    IsValid = false;
                    if (columnName == "Addebito")
                        ret = errore;
                }
                // Each rule can set ret only for its own column name, and those names all differ,
                // so at most one message is returned.
                return ret;
            }
        }

        public Servizi Servizio
        {
            get => servizio;
            set
            {
                servizio = value;
                OnPropertyChanged(nameof(Servizio));
            }
        }

        public Reparti Reparto
        {
            get => reparto;
            set
            {
                reparto = value;
                OnPropertyChanged(nameof(Reparto));
            }
        }
    }

    #endregion
}
