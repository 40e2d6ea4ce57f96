/*
 * Holds one customer/supplier row as a bindable object derived from ZENRELORModel. Each public
 * property wraps a private field of the same name in lower case. On every set it stores the value
 * and then calls OnPropertyChanged with the property's name. No property reads or changes another,
 * so members share no state and need no call order. Id, IdAnagrafica and Codice are plain int and
 * start at 0. Every other numeric, date and flag member is nullable and starts as null, so "not
 * set" stays distinct from zero or false.
 */
using Libreria;
using System;

namespace ChannelManager.Model
{
    /// <summary>
    /// Bindable customer/supplier record. Every setter assigns and then raises a change
    /// notification with the property's exact name, even when the new value equals the old one.
    /// Renaming a property without changing bridator string leaves bound screens stale.
    /// </summary>
    public class Clifor:ZENRELORModel
    {
        /// <summary>
        /// Backing fields, one for each property. Code in this class that writes a field directly
        /// stores the value without calling OnPropertyChanged, so anything bound to the property
        /// keeps showing the old value. Go through the property whenever a notification is wanted.
        /// </summary>
        private int id;
        private int idanagrafica;
        private string ragionprinevane;
        private int codice;
        private string condizionepagamento;
        private string iban;
        private string bic;
        private string tipologiarid;
        private string zona;
        private short? idsettoreattivita;
        private string esenzioneiva;
        private DateTime? inizioesenzioneiva;
        private DateTime? fineesenzioneiva;
        private string numeroesenzioneiva;
        private DateTime? dataesenzioneiva;
        private string protocolloesenzioneiva;
        private int? idsottocontocosto;
        private int? idsottocontoricavo;
        private string tipoblacklist;
        private string controllosaldo;
        private string tipoinsoluto;
        private decimal? totaleinsoluti;
        private byte? numeroinsoluti;
        private int? idclientecontabilizzazionefatture;
        private int? idclientefatturagirotre;
        private string gestionefido;
        private decimal? importofido;
        private int? idlistinovendita;
        private decimal? scontofisso;
        private int? idtipoporto;
        private int? idtipospedizione;
        private bool? swcalcolospesefattura;
        private bool? swraggruppamentoddt;
        private bool? swraggruppamentoordini;
        private bool? swraggruppamentoeffetti;
        private bool? swraggruppamentodestinazioni;
        private bool? swindirizzoribaresidenza;
        private byte? numerocopiefatture;
        private string avvisoemissionedocumenti;
        private int? fitonumeroautorizzazione;
        private DateTime? fitodataautorizzazione;
        private string fitoenteautorizzazione;
        private string fitodestinazione;
        private byte? fitotipoacquirente;
        private string accisestatoprovenienzadestinazione;
        private int? accisetipooperatore;
        private string accisecodice;
        private int? htltipocliente;
        private int? htltiporapporto;
        private int? htlswdocumentorf;
        private int? htlidctrhotel;
        private decimal? htlcommissione;
        private decimal? htlcommissionequotafissa;
        private string htlcodiceiva;
        private string htlcoloretableau;
        private int? idchannelmanager;
        private string codicechannelmanager;
        private int? htlcanale;
        private int? htlmercato;

        /// <summary>
        /// Id is a non-nullable int, so a freshly constructed Clifor reads 0 until a value is
        /// assigned. This class alone cannot tell that default apart from a real 0.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                // The field is written before OnPropertyChanged is called, so a listener that
                // reads Id back during the notification already sees the new value. Every setter
                // in this file keeps that order.
                id = value;
                OnPropertyChanged("Id");

            }
        }

        public int IdAnagrafica
        {
            get
            {
                return idanagrafica;
            }

            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");

            }
        }

        /// <summary>
        /// Bindings and any code that matches on the notification name must use "RagionprineVane"
        /// spelled exactly as it is here.
        /// </summary>
        public string RagionprineVane
        {
            get
            {
                return ragionprinevane;
            }

            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");

            }
        }

        /// <summary>
        /// Codice is an int, not a string, so leading zeros cannot be kept: a code typed as 007 is
        /// stored and shown as 7.
        /// </summary>
        public int Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");

            }
        }

        public string CondizionePagamento
        {
            get
            {
                return condizionepagamento;
            }

            set
            {
                condizionepagamento = value;
                OnPropertyChanged("CondizionePagamento");

            }
        }

        /// <summary>
        /// The value is stored as given. The setter runs no format or length check, so null, an
        /// empty string or any text is accepted and announced.
        /// </summary>
        public string Iban
        {
            get
            {
                return iban;
            }

            set
            {
                iban = value;
                OnPropertyChanged("Iban");

            }
        }

        public string Bic
        {
            get
            {
                return bic;
            }

            set
            {
                bic = value;
                OnPropertyChanged("Bic");

            }
        }

        public string TipologiaRid
        {
            get
            {
                return tipologiarid;
            }

            set
            {
                tipologiarid = value;
                OnPropertyChanged("TipologiaRid");

            }
        }

        public string Zona
        {
            get
            {
                return zona;
            }

            set
            {
                zona = value;
                OnPropertyChanged("Zona");

            }
        }

        /// <summary>
        /// short? limits the value to -32768..32767. Assigning an int needs an explicit cast, and
        /// an unchecked cast of 40000 wraps to -25536.
        /// </summary>
        public short? IdSettoreAttivita
        {
            get
            {
                return idsettoreattivita;
            }

            set
            {
                idsettoreattivita = value;
                OnPropertyChanged("IdSettoreAttivita");

            }
        }

        public string EsenzioneIva
        {
            get
            {
                return esenzioneiva;
            }

            set
            {
                esenzioneiva = value;
                OnPropertyChanged("EsenzioneIva");

            }
        }

        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are independent nullable fields, and neither
        /// setter compares them. A null, or an end before the start, is stored as given, so any
        /// ordering rule must be applied by the caller.
        /// </summary>
        public DateTime? InizioEsenzioneIva
        {
            get
            {
                return inizioesenzioneiva;
            }

            set
            {
                inizioesenzioneiva = value;
                OnPropertyChanged("InizioEsenzioneIva");

            }
        }

        public DateTime? FineEsenzioneIva
        {
            get
            {
                return fineesenzioneiva;
            }

            set
            {
                fineesenzioneiva = value;
                OnPropertyChanged("FineEsenzioneIva");

            }
        }

        public string NumeroEsenzioneIva
        {
            get
            {
                return numeroesenzioneiva;
            }

            set
            {
                numeroesenzioneiva = value;
                OnPropertyChanged("NumeroEsenzioneIva");

            }
        }

        /// <summary>
        /// DateTime? keeps the time of day as well as the date. A value set with a time part
        /// compares unequal to the same calendar day at midnight.
        /// </summary>
        public DateTime? DataEsenzioneIva
        {
            get
            {
                return dataesenzioneiva;
            }

            set
            {
                dataesenzioneiva = value;
                OnPropertyChanged("DataEsenzioneIva");

            }
        }

        public string ProtocolloEsenzioneIva
        {
            get
            {
                return protocolloesenzioneiva;
            }

            set
            {
                protocolloesenzioneiva = value;
                OnPropertyChanged("ProtocolloEsenzioneIva");

            }
        }

        public int? IdSottocontoCosto
        {
            get
            {
                return idsottocontocosto;
            }

            set
            {
                idsottocontocosto = value;
                OnPropertyChanged("IdSottocontoCosto");

            }
        }

        public int? IdSottocontoRicavo
        {
            get
            {
                return idsottocontoricavo;
            }

            set
            {
                idsottocontoricavo = value;
                OnPropertyChanged("IdSottocontoRicavo");

            }
        }

        public string TipoBlackList
        {
            get
            {
                return tipoblacklist;
            }

            set
            {
                tipoblacklist = value;
                OnPropertyChanged("TipoBlackList");

            }
        }

        public string ControlloSaldo
        {
            get
            {
                return controllosaldo;
            }

            set
            {
                controllosaldo = value;
                OnPropertyChanged("ControlloSaldo");

            }
        }

        public string TipoInsoluto
        {
            get
            {
                return tipoinsoluto;
            }

            set
            {
                tipoinsoluto = value;
                OnPropertyChanged("TipoInsoluto");

            }
        }

        /// <summary>
        /// decimal? keeps base-10 amounts exact: 0.1m + 0.2m equals 0.3m, which double would not.
        /// Null means no amount is set, which is not the same as 0.
        /// </summary>
        public decimal? TotaleInsoluti
        {
            get
            {
                return totaleinsoluti;
            }

            set
            {
                totaleinsoluti = value;
                OnPropertyChanged("TotaleInsoluti");

            }
        }

        /// <summary>
        /// The notification string uses the same lower-case "i" as the property name, so a binding
        /// written as NumeroInsoluti would not match. As a byte? the value is limited to 0..255,
        /// and an unchecked cast of 256 wraps to 0.
        /// </summary>
        public byte? Numeroinsoluti
        {
            get
            {
                return numeroinsoluti;
            }

            set
            {
                numeroinsoluti = value;
                OnPropertyChanged("Numeroinsoluti");

            }
        }

        public int? IdClienteContabilizzazioneFatture
        {
            get
            {
                return idclientecontabilizzazionefatture;
            }

            set
            {
                idclientecontabilizzazionefatture = value;
                OnPropertyChanged("IdClienteContabilizzazioneFatture");

            }
        }

        public int? IdClienteFatturaGiroTre
        {
            get
            {
                return idclientefatturagirotre;
            }

            set
            {
                idclientefatturagirotre = value;
                OnPropertyChanged("IdClienteFatturaGiroTre");

            }
        }

        public string GestioneFido
        {
            get
            {
                return gestionefido;
            }

            set
            {
                gestionefido = value;
                OnPropertyChanged("GestioneFido");

            }
        }

        public decimal? ImportoFido
        {
            get
            {
                return importofido;
            }

            set
            {
                importofido = value;
                OnPropertyChanged("ImportoFido");

            }
        }

        public int? IdListinoVendita
        {
            get
            {
                return idlistinovendita;
            }

            set
            {
                idlistinovendita = value;
                OnPropertyChanged("IdListinoVendita");

            }
        }

        /// <summary>
        /// Any decimal is accepted, including negative values; the setter only stores the value and
        /// announces it.
        /// </summary>
        public decimal? ScontoFisso
        {
            get
            {
                return scontofisso;
            }

            set
            {
                scontofisso = value;
                OnPropertyChanged("ScontoFisso");

            }
        }

        public int? IdTipoPorto
        {
            get
            {
                return idtipoporto;
            }

            set
            {
                idtipoporto = value;
                OnPropertyChanged("IdTipoPorto");

            }
        }

        public int? IdTipoSpedizione
        {
            get
            {
                return idtipospedizione;
            }

            set
            {
                idtipospedizione = value;
                OnPropertyChanged("IdTipoSpedizione");

            }
        }

        /// <summary>
        /// The sw members here are bool?, so they have three states: true, false and null. A test
        /// written as == true treats null like false, while == false does not match null, so
        /// readers must choose how null is handled.
        /// </summary>
        public bool? swCalcoloSpeseFattura
        {
            get
            {
                return swcalcolospesefattura;
            }

            set
            {
                swcalcolospesefattura = value;
                OnPropertyChanged("swCalcoloSpeseFattura");

            }
        }

        public bool? swRaggruppamentoDDT
        {
            get
            {
                return swraggruppamentoddt;
            }

            set
            {
                swraggruppamentoddt = value;
                OnPropertyChanged("swRaggruppamentoDDT");

            }
        }

        public bool? swRaggruppamentoOrdini
        {
            get
            {
                return swraggruppamentoordini;
            }

            set
            {
                swraggruppamentoordini = value;
                OnPropertyChanged("swRaggruppamentoOrdini");

            }
        }

        public bool? swRaggruppamentoEffetti
        {
            get
            {
                return swraggruppamentoeffetti;
            }

            set
            {
                swraggruppamentoeffetti = value;
                OnPropertyChanged("swRaggruppamentoEffetti");

            }
        }

        public bool? swRaggruppamentoDestinazioni
        {
            get
            {
                return swraggruppamentodestinazioni;
            }

            set
            {
                swraggruppamentodestinazioni = value;
                OnPropertyChanged("swRaggruppamentoDestinazioni");

            }
        }

        public bool? swIndirizzoRibaResidenza
        {
            get
            {
                return swindirizzoribaresidenza;
            }

            set
            {
                swindirizzoribaresidenza = value;
                OnPropertyChanged("swIndirizzoRibaResidenza");

            }
        }

        /// <summary>
        /// byte? caps the count at 255. An unchecked cast from the int 300 stores 44, and 0 is
        /// accepted as well.
        /// </summary>
        public byte? NumeroCopieFatture
        {
            get
            {
                return numerocopiefatture;
            }

            set
            {
                numerocopiefatture = value;
                OnPropertyChanged("NumeroCopieFatture");

            }
        }

        public string AvvisoEmissioneDocumenti
        {
            get
            {
                return avvisoemissionedocumenti;
            }

            set
            {
                avvisoemissionedocumenti = value;
                OnPropertyChanged("AvvisoEmissioneDocumenti");

            }
        }

        /// <summary>
        /// This member and the fito, accise and htl members after it start with a lower-case
        /// prefix. Their notification strings copy that casing exactly, so bindings must copy it
        /// too.
        /// </summary>
        public int? fitoNumeroAutorizzazione
        {
            get
            {
                return fitonumeroautorizzazione;
            }

            set
            {
                fitonumeroautorizzazione = value;
                OnPropertyChanged("fitoNumeroAutorizzazione");

            }
        }

        public DateTime? fitoDataAutorizzazione
        {
            get
            {
                return fitodataautorizzazione;
            }

            set
            {
                fitodataautorizzazione = value;
                OnPropertyChanged("fitoDataAutorizzazione");

            }
        }

        public string fitoEnteAutorizzazione
        {
            get
            {
                return fitoenteautorizzazione;
            }

            set
            {
                fitoenteautorizzazione = value;
                OnPropertyChanged("fitoEnteAutorizzazione");

            }
        }

        public string fitoDestinazione
        {
            get
            {
                return fitodestinazione;
            }

            set
            {
                fitodestinazione = value;
                OnPropertyChanged("fitoDestinazione");

            }
        }
        public byte? fitoTipoAcquirente
        {
            get
            {
                return fitotipoacquirente;
            }

            set
            {
                fitotipoacquirente = value;
                OnPropertyChanged("fitoTipoAcquirente");

            }
        }

        public string acciseStatoProvenienzaDestinazione
        {
            get
            {
                return accisestatoprovenienzadestinazione;
            }

            set
            {
                accisestatoprovenienzadestinazione = value;
                OnPropertyChanged("acciseStatoProvenienzaDestinazione");

            }
        }

        public int? acciseTipoOperatore
        {
            get
            {
                return accisetipooperatore;
            }

            set
            {
                accisetipooperatore = value;
                OnPropertyChanged("acciseTipoOperatore");

            }
        }

        public string acciseCodice
        {
            get
            {
                return accisecodice;
            }

            set
            {
                accisecodice = value;
                OnPropertyChanged("acciseCodice");

            }
        }

        public int? htlTipoCliente
        {
            get
            {
                return htltipocliente;
            }

            set
            {
                htltipocliente = value;
                OnPropertyChanged("htlTipoCliente");

            }
        }

        public int? htlTipoRapporto
        {
            get
            {
                return htltiporapporto;
            }

            set
            {
                htltiporapporto = value;
                OnPropertyChanged("htlTipoRapporto");

            }
        }

        /// <summary>
        /// The sw-prefixed flags elsewhere in this class are bool?, but this member is int?. Any
        /// integer is accepted and announced here, not just two states.
        /// </summary>
        public int? htlswDocumentoRF
        {
            get
            {
                return htlswdocumentorf;
            }

            set
            {
                htlswdocumentorf = value;
                OnPropertyChanged("htlswDocumentoRF");

            }
        }

        public int? htlIdCtrHotel
        {
            get
            {
                return htlidctrhotel;
            }

            set
            {
                htlidctrhotel = value;
                OnPropertyChanged("htlIdCtrHotel");

            }
        }

        /// <summary>
        /// htlCommissione and htlCommissioneQuotaFissa are kept separately. Neither setter reads
        /// the other, so both can be set, one can be set, or both can be null.
        /// </summary>
        public decimal? htlCommissione
        {
            get
            {
                return htlcommissione;
            }

            set
            {
                htlcommissione = value;
                OnPropertyChanged("htlCommissione");

            }
        }

        public decimal? htlCommissioneQuotaFissa
        {
            get
            {
                return htlcommissionequotafissa;
            }

            set
            {
                htlcommissionequotafissa = value;
                OnPropertyChanged("htlCommissioneQuotaFissa");

            }
        }

        public string htlCodiceIva
        {
            get
            {
                return htlcodiceiva;
            }

            set
            {
                htlcodiceiva = value;
                OnPropertyChanged("htlCodiceIva");

            }
        }

        public string htlColoreTableau
        {
            get
            {
                return htlcoloretableau;
            }

            set
            {
                htlcoloretableau = value;
                OnPropertyChanged("htlColoreTableau");

            }
        }

        /// <summary>
        /// IdChannelManager and CodiceChannelManager are independent in this class: setting one
        /// leaves the other unchanged and announces only its own name. In Tipologierisorse the same
        /// pair also refreshes a derived display value.
        /// </summary>
        public int? IdChannelManager
        {
            get
            {
                return idchannelmanager;
            }

            set
            {
                idchannelmanager = value;
                OnPropertyChanged("IdChannelManager");

            }
        }

        public string CodiceChannelManager
        {
            get
            {
                return codicechannelmanager;
            }

            set
            {
                codicechannelmanager = value;
                OnPropertyChanged("CodiceChannelManager");

            }
        }

        /// <summary>
        /// The last two members follow the same pattern. A new member needs a backing field, a
        /// property and a notification string that matches the property name exactly.
        /// </summary>
        public int? htlCanale
        {
            get
            {
                return htlcanale;
            }

            set
            {
                htlcanale = value;
                OnPropertyChanged("htlCanale");

            }
        }

        public int? htlMercato
        {
            get
            {
                return htlmercato;
            }

            set
            {
                htlmercato = value;
                OnPropertyChanged("htlMercato");

            }
        }
    }
}
