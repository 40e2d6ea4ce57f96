/*
 * Holds the settings of one Clifor record: ids and a code, CondizionePagamento, Iban and Bic, the
 * EsenzioneIva group, sottoconto ids, unpaid totals, fido settings, price list, discount, shipping
 * ids, grouping flags, and the fito-, accise- and htl-prefixed groups, plus an Anagrafica object.
 * Each member is a backing field and a property whose setter stores the value and then calls
 * OnPropertyChanged with a literal copy of the property's name. No setter reads or writes another
 * property. Fields that belong together, such as the exemption dates, stay consistent only through
 * the code that fills them.
 */
using System;

namespace Conto.Model
{
    /// <summary>
    /// Customer/supplier record. It has no IDataErrorInfo and no validation, so every field can be
    /// left at bridator default. Every setter raises a notification even when the value is unchanged.
    /// </summary>
    public class Clifor : Libreria.ZENRELORModel
    {

        /// <summary>
        /// Only the base constructor runs, so Id, IdAnagrafica and Codice start at 0 and every
        /// other field starts null.
        /// </summary>
        public Clifor() : base() { }
        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdAnagrafica is a separate int from the Anagrafica object at the end of the class;
        /// assigning either one leaves the other as it was.
        /// </summary>
        int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        /// <summary>
        /// Codice is a non-nullable int, so an unset code reads as 0 and looks the same as a stored
        /// 0.
        /// </summary>
        int codice;
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// CondizionePagamento is held as a plain string rather than an id, and any text or null is
        /// accepted.
        /// </summary>
        string condizionepagamento;
        public string CondizionePagamento
        {
            get { return condizionepagamento; }
            set
            {
                condizionepagamento = value;
                OnPropertyChanged("CondizionePagamento");
            }
        }

        /// <summary>
        /// Iban and Bic are stored exactly as given; this class does no IBAN or BIC format, length
        /// or check-digit test.
        /// </summary>
        string iban;
        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        string bic;
        public string Bic
        {
            get { return bic; }
            set
            {
                bic = value;
                OnPropertyChanged("Bic");
            }
        }

        /// <summary>
        /// TipologiaRid and Zona are free strings with no length attribute, unlike the string
        /// fields in Partite.
        /// </summary>
        string tipologiarid;
        public string TipologiaRid
        {
            get { return tipologiarid; }
            set
            {
                tipologiarid = value;
                OnPropertyChanged("TipologiaRid");
            }
        }

        string zona;
        public string Zona
        {
            get { return zona; }
            set
            {
                zona = value;
                OnPropertyChanged("Zona");
            }
        }

        /// <summary>
        /// IdSettoreAttivita is a short?, so a set value lies between -32768 and 32767, a narrower
        /// range than the int? ids further down.
        /// </summary>
        short? idsettoreattivita;
        public short? IdSettoreAttivita
        {
            get { return idsettoreattivita; }
            set
            {
                idsettoreattivita = value;
                OnPropertyChanged("IdSettoreAttivita");
            }
        }

        /// <summary>
        /// EsenzioneIva is a free string; setting it does not require or clear any of the five
        /// related fields that follow.
        /// </summary>
        string esenzioneiva;
        public string EsenzioneIva
        {
            get { return esenzioneiva; }
            set
            {
                esenzioneiva = value;
                OnPropertyChanged("EsenzioneIva");
            }
        }

        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are independent nullable dates; nothing checks
        /// that the start comes before the end, or that one is set when the other is.
        /// </summary>
        DateTime? inizioesenzioneiva;
        public DateTime? InizioEsenzioneIva
        {
            get { return inizioesenzioneiva; }
            set
            {
                inizioesenzioneiva = value;
                OnPropertyChanged("InizioEsenzioneIva");
            }
        }

        DateTime? fineesenzioneiva;
        public DateTime? FineEsenzioneIva
        {
            get { return fineesenzioneiva; }
            set
            {
                fineesenzioneiva = value;
                OnPropertyChanged("FineEsenzioneIva");
            }
        }

        string numeroesenzioneiva;
        public string NumeroEsenzioneIva
        {
            get { return numeroesenzioneiva; }
            set
            {
                numeroesenzioneiva = value;
                OnPropertyChanged("NumeroEsenzioneIva");
            }
        }

        /// <summary>
        /// DataEsenzioneIva is a third date and is not derived from the start or end dates above.
        /// </summary>
        DateTime? dataesenzioneiva;
        public DateTime? DataEsenzioneIva
        {
            get { return dataesenzioneiva; }
            set
            {
                dataesenzioneiva = value;
                OnPropertyChanged("DataEsenzioneIva");
            }
        }

        /// <summary>
        /// NumeroEsenzioneIva and ProtocolloEsenzioneIva are strings, so leading zeros or letters
        /// in them are kept as entered.
        /// </summary>
        string protocolloesenzioneiva;
        public string ProtocolloEsenzioneIva
        {
            get { return protocolloesenzioneiva; }
            set
            {
                protocolloesenzioneiva = value;
                OnPropertyChanged("ProtocolloEsenzioneIva");
            }
        }

        /// <summary>
        /// The two sottoconto ids are independent nullable ints; either, both or neither may be
        /// set.
        /// </summary>
        int? idsottocontocosto;
        public int? IdSottocontoCosto
        {
            get { return idsottocontocosto; }
            set
            {
                idsottocontocosto = value;
                OnPropertyChanged("IdSottocontoCosto");
            }
        }

        int? idsottocontoricavo;
        public int? IdSottocontoRicavo
        {
            get { return idsottocontoricavo; }
            set
            {
                idsottocontoricavo = value;
                OnPropertyChanged("IdSottocontoRicavo");
            }
        }

        /// <summary>
        /// TipoBlackList, ControlloSaldo and TipoInsoluto are free strings; no list of allowed
        /// values is enforced here.
        /// </summary>
        string tipoblacklist;
        public string TipoBlackList
        {
            get { return tipoblacklist; }
            set
            {
                tipoblacklist = value;
                OnPropertyChanged("TipoBlackList");
            }
        }

        string controllosaldo;
        public string ControlloSaldo
        {
            get { return controllosaldo; }
            set
            {
                controllosaldo = value;
                OnPropertyChanged("ControlloSaldo");
            }
        }

        string tipoinsoluto;
        public string TipoInsoluto
        {
            get { return tipoinsoluto; }
            set
            {
                tipoinsoluto = value;
                OnPropertyChanged("TipoInsoluto");
            }
        }

        /// <summary>
        /// TotaleInsoluti and Numeroinsoluti are stored separately, and neither is recomputed when
        /// the other changes.
        /// </summary>
        decimal? totaleinsoluti;
        public decimal? TotaleInsoluti
        {
            get { return totaleinsoluti; }
            set
            {
                totaleinsoluti = value;
                OnPropertyChanged("TotaleInsoluti");
            }
        }

        /// <summary>
        /// Numeroinsoluti is a byte?, so a stored count lies between 0 and 255.
        /// </summary>
        byte? numeroinsoluti;
        public byte? Numeroinsoluti
        {
            get { return numeroinsoluti; }
            set
            {
                numeroinsoluti = value;
                // The raised name keeps the lowercase i of the property Numeroinsoluti. The two
                // must be renamed together, or the raised name goes stale.
                OnPropertyChanged("Numeroinsoluti");
            }
        }

        /// <summary>
        /// These two ids are held as numbers only; unlike Anagrafica, this class keeps no object
        /// for them.
        /// </summary>
        int? idclientecontabilizzazionefatture;
        public int? IdClienteContabilizzazioneFatture
        {
            get { return idclientecontabilizzazionefatture; }
            set
            {
                idclientecontabilizzazionefatture = value;
                OnPropertyChanged("IdClienteContabilizzazioneFatture");
            }
        }

        int? idclientefatturagirotre;
        public int? IdClienteFatturaGiroTre
        {
            get { return idclientefatturagirotre; }
            set
            {
                idclientefatturagirotre = value;
                OnPropertyChanged("IdClienteFatturaGiroTre");
            }
        }

        /// <summary>
        /// GestioneFido is a free string and ImportoFido a separate nullable amount; setting either
        /// does not touch the other, and no range is enforced on the amount.
        /// </summary>
        string gestionefido;
        public string GestioneFido
        {
            get { return gestionefido; }
            set
            {
                gestionefido = value;
                OnPropertyChanged("GestioneFido");
            }
        }

        decimal? importofido;
        public decimal? ImportoFido
        {
            get { return importofido; }
            set
            {
                importofido = value;
                OnPropertyChanged("ImportoFido");
            }
        }

        /// <summary>
        /// IdListinoVendita, IdTipoPorto and IdTipoSpedizione are bare nullable ids; the records
        /// they name are not loaded or checked here.
        /// </summary>
        int? idlistinovendita;
        public int? IdListinoVendita
        {
            get { return idlistinovendita; }
            set
            {
                idlistinovendita = value;
                OnPropertyChanged("IdListinoVendita");
            }
        }

        /// <summary>
        /// ScontoFisso is an unconstrained decimal. Nothing here limits bridator range.
        /// </summary>
        decimal? scontofisso;
        public decimal? ScontoFisso
        {
            get { return scontofisso; }
            set
            {
                scontofisso = value;
                OnPropertyChanged("ScontoFisso");
            }
        }

        int? idtipoporto;
        public int? IdTipoPorto
        {
            get { return idtipoporto; }
            set
            {
                idtipoporto = value;
                OnPropertyChanged("IdTipoPorto");
            }
        }

        int? idtipospedizione;
        public int? IdTipoSpedizione
        {
            get { return idtipospedizione; }
            set
            {
                idtipospedizione = value;
                OnPropertyChanged("IdTipoSpedizione");
            }
        }

        /// <summary>
        /// Like every sw-prefixed flag in this class, this is a bool?, so null, true and false are
        /// distinct; a test written as == true treats null like false.
        /// </summary>
        bool? swcalcolospesefattura;
        public bool? swCalcoloSpeseFattura
        {
            get { return swcalcolospesefattura; }
            set
            {
                swcalcolospesefattura = value;
                OnPropertyChanged("swCalcoloSpeseFattura");
            }
        }

        /// <summary>
        /// The four swRaggruppamento flags are independent; none of their setters changes another.
        /// </summary>
        bool? swraggruppamentoddt;
        public bool? swRaggruppamentoDDT
        {
            get { return swraggruppamentoddt; }
            set
            {
                swraggruppamentoddt = value;
                OnPropertyChanged("swRaggruppamentoDDT");
            }
        }

        bool? swraggruppamentoordini;
        public bool? swRaggruppamentoOrdini
        {
            get { return swraggruppamentoordini; }
            set
            {
                swraggruppamentoordini = value;
                OnPropertyChanged("swRaggruppamentoOrdini");
            }
        }

        bool? swraggruppamentoeffetti;
        public bool? swRaggruppamentoEffetti
        {
            get { return swraggruppamentoeffetti; }
            set
            {
                swraggruppamentoeffetti = value;
                OnPropertyChanged("swRaggruppamentoEffetti");
            }
        }

        bool? swraggruppamentodestinazioni;
        public bool? swRaggruppamentoDestinazioni
        {
            get { return swraggruppamentodestinazioni; }
            set
            {
                swraggruppamentodestinazioni = value;
                OnPropertyChanged("swRaggruppamentoDestinazioni");
            }
        }

        bool? swindirizzoribaresidenza;
        public bool? swIndirizzoRibaResidenza
        {
            get { return swindirizzoribaresidenza; }
            set
            {
                swindirizzoribaresidenza = value;
                OnPropertyChanged("swIndirizzoRibaResidenza");
            }
        }

        /// <summary>
        /// NumeroCopieFatture is a byte?, so null means unset, a stored 0 is a distinct value, and
        /// counts above 255 cannot be held.
        /// </summary>
        byte? numerocopiefatture;
        public byte? NumeroCopieFatture
        {
            get { return numerocopiefatture; }
            set
            {
                numerocopiefatture = value;
                OnPropertyChanged("NumeroCopieFatture");
            }
        }

        /// <summary>
        /// AvvisoEmissioneDocumenti is a free string with no length limit in this class.
        /// </summary>
        string avvisoemissionedocumenti;
        public string AvvisoEmissioneDocumenti
        {
            get { return avvisoemissionedocumenti; }
            set
            {
                avvisoemissionedocumenti = value;
                OnPropertyChanged("AvvisoEmissioneDocumenti");
            }
        }


        /// <summary>
        /// The five fito-prefixed fields have mixed types (int?, DateTime?, two strings, byte?),
        /// and nothing requires them to be filled together.
        /// </summary>
        int? fitonumeroautorizzazione;
        /// <summary>
        /// These property names start in lowercase, and the string passed to OnPropertyChanged
        /// copies that casing exactly.
        /// </summary>
        public int? fitoNumeroAutorizzazione
        {
            get { return fitonumeroautorizzazione; }
            set
            {
                fitonumeroautorizzazione = value;
                OnPropertyChanged("fitoNumeroAutorizzazione");
            }
        }

        DateTime? fitodataautorizzazione;
        public DateTime? fitoDataAutorizzazione
        {
            get { return fitodataautorizzazione; }
            set
            {
                fitodataautorizzazione = value;
                OnPropertyChanged("fitoDataAutorizzazione");
            }
        }

        string fitoenteautorizzazione;
        public string fitoEnteAutorizzazione
        {
            get { return fitoenteautorizzazione; }
            set
            {
                fitoenteautorizzazione = value;
                OnPropertyChanged("fitoEnteAutorizzazione");
            }
        }

        string fitodestinazione;
        public string fitoDestinazione
        {
            get { return fitodestinazione; }
            set
            {
                fitodestinazione = value;
                OnPropertyChanged("fitoDestinazione");
            }
        }

        byte? fitotipoacquirente;
        public byte? fitoTipoAcquirente
        {
            get { return fitotipoacquirente; }
            set
            {
                fitotipoacquirente = value;
                OnPropertyChanged("fitoTipoAcquirente");
            }
        }

        /// <summary>
        /// The three accise-prefixed fields are two strings and an int?, each set on its own.
        /// </summary>
        string accisestatoprovenienzadestinazione;
        public string acciseStatoProvenienzaDestinazione
        {
            get { return accisestatoprovenienzadestinazione; }
            set
            {
                accisestatoprovenienzadestinazione = value;
                OnPropertyChanged("acciseStatoProvenienzaDestinazione");
            }
        }

        int? accisetipooperatore;
        public int? acciseTipoOperatore
        {
            get { return accisetipooperatore; }
            set
            {
                accisetipooperatore = value;
                OnPropertyChanged("acciseTipoOperatore");
            }
        }

        string accisecodice;
        public string acciseCodice
        {
            get { return accisecodice; }
            set
            {
                accisecodice = value;
                OnPropertyChanged("acciseCodice");
            }
        }

        /// <summary>
        /// htlTipoCliente and htlTipoRapporto are int? codes with no list of allowed values here.
        /// </summary>
        int? htltipocliente;
        public int? htlTipoCliente
        {
            get { return htltipocliente; }
            set
            {
                htltipocliente = value;
                OnPropertyChanged("htlTipoCliente");
            }
        }

        int? htltiporapporto;
        public int? htlTipoRapporto
        {
            get { return htltiporapporto; }
            set
            {
                htltiporapporto = value;
                OnPropertyChanged("htlTipoRapporto");
            }
        }

        bool? htlswdocumentorf;
        public bool? htlswDocumentoRF
        {
            get { return htlswdocumentorf; }
            set
            {
                htlswdocumentorf = value;
                OnPropertyChanged("htlswDocumentoRF");
            }
        }

        /// <summary>
        /// htlIdCtrHotel is an id held as a number only; no related object is kept.
        /// </summary>
        int? htlidctrhotel;
        public int? htlIdCtrHotel
        {
            get { return htlidctrhotel; }
            set
            {
                htlidctrhotel = value;
                OnPropertyChanged("htlIdCtrHotel");
            }
        }

        /// <summary>
        /// htlCommissione and htlCommissioneQuotaFissa are two separate nullable decimals; no code
        /// here combines them or limits their range.
        /// </summary>
        decimal? htlcommissione;
        public decimal? htlCommissione
        {
            get { return htlcommissione; }
            set
            {
                htlcommissione = value;
                OnPropertyChanged("htlCommissione");
            }
        }

        decimal? htlcommissionequotafissa;
        public decimal? htlCommissioneQuotaFissa
        {
            get { return htlcommissionequotafissa; }
            set
            {
                htlcommissionequotafissa = value;
                OnPropertyChanged("htlCommissioneQuotaFissa");
            }
        }

        /// <summary>
        /// htlCodiceIva is a plain string with no length attribute, unlike CodiceIva in Cassaiva,
        /// and no Codiciiva object is kept beside it.
        /// </summary>
        string htlcodiceiva;
        public string htlCodiceIva
        {
            get { return htlcodiceiva; }
            set
            {
                htlcodiceiva = value;
                OnPropertyChanged("htlCodiceIva");
            }
        }

        string htlcoloretableau;
        public string htlColoreTableau
        {
            get { return htlcoloretableau; }
            set
            {
                htlcoloretableau = value;
                OnPropertyChanged("htlColoreTableau");
            }
        }

        /// <summary>
        /// swSplitPayment has no prefix although it sits among the htl-prefixed fields; it is
        /// stored and raised like the others.
        /// </summary>
        bool? swsplitpayment;
        public bool? swSplitPayment
        {
            get { return swsplitpayment; }
            set
            {
                swsplitpayment = value;
                OnPropertyChanged("swSplitPayment");
            }
        }

        bool? htlswelencoclientifattura;
        public bool? htlswElencoClientiFattura
        {
            get { return htlswelencoclientifattura; }
            set
            {
                htlswelencoclientifattura = value;
                OnPropertyChanged("htlswElencoClientiFattura");
            }
        }

        /// <summary>
        /// RagionprineVane is a plain string kept alongside Anagrafica. Setting one does not update
        /// the other.
        /// </summary>
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// The type is fully qualified because this file imports only System. The setter stores the
        /// reference as given, null included, and raises only the Anagrafica name.
        /// </summary>
        GestioneAnagrafica.Model.Anagrafica anagrafica;
        public GestioneAnagrafica.Model.Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                this.anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }
    }
}
