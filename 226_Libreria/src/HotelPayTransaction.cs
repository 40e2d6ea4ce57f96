/*
 * Defines two unrelated data shapes for hotel payments. hotelpaytransactions stores one
 * transaction record: nearly every field is a string, including dates, amounts and outcomes, and
 * only the two trailing amounts are nullable decimals. HotelPayTransaction describes a payment
 * request for a booking, with refund rules as strings, a DateTime stay range and nested
 * DatiFatturazione billing data. No code here converts one type into the other.
 */
using System;

namespace Libreria
{
    public class hotelpaytransactions
    {
        public int id { get; set; }
        public string idStruttura { get; set; }
        public string idTransazione { get; set; }
        public string idGateway { get; set; }
        public string idPrenotazione { get; set; }
        public string email { get; set; }
        /// <summary>
        /// Timestamps are kept as text and nothing here parses or checks their format.
        /// </summary>
        public string dataOraCreazione { get; set; }
        public string statoOperazione { get; set; }
        public string tipoRichiesta { get; set; }
        public string tipoTransazione { get; set; }
        public string dataOraInizio { get; set; }
        //info of payment
        public string importoPagamento { get; set; }
        public string divisaPagamento { get; set; }
        public string descrizionePagamento { get; set; }
        //info of autoritazation
        public string idAutorizzazione { get; set; }
        public string esitoAutorizzazione { get; set; }
        public string dataOraAutorizzazione { get; set; }
        public string descrizioneAutorizzazione { get; set; }

        public string monetaonlineToken { get; set; }

        //editable
        public decimal? importoTransato { get; set; }
        /// <summary>
        /// Nullable, so null stays distinct from an authorized total of 0.
        /// </summary>
        public decimal? importoTotaleAutorizzato { get; set; }
    }

    public class HotelPayTransaction
    {
        public string IdStruttura { get; set; }
        public string IdTransazione { get; set; }
        public string Controllo { get; set; }
        public string IdGateway { get; set; }
        public string Demo { get; set; }
        public string IdVoucher { get; set; }
        public string IdPrenconto { get; set; }
        public string Lingua { get; set; }
        public string Divisa { get; set; }
        public string EmailCliente { get; set; }
        public string DescrizioneCliente { get; set; }
        public string DescrizionePagamento { get; set; }
        /// <summary>
        /// Held as text like the other amounts and counts in this class; only PrenDal and PrenAl
        /// are typed.
        /// </summary>
        public string ImportoPagamento { get; set; }
        public string CancellazioneTitolo { get; set; }
        public string CancellazioneTesto { get; set; }
        public string TipoTransazione { get; set; }
        public string RimborsoTotaleGg { get; set; }
        public string RimborsoParzialeGg { get; set; }
        public string RimborsoPercentuale { get; set; }
        public string RimborsoNegatoGg { get; set; }
        /// <summary>
        /// Non-nullable DateTime, so an unset value is DateTime.MinValue rather than null; nothing
        /// checks that PrenAl falls after PrenDal.
        /// </summary>
        public DateTime PrenDal { get; set; }
        public DateTime PrenAl { get; set; }
        public string NumeroOspiti { get; set; }
        /// <summary>
        /// Only a string; nothing in this class applies it to PrenDal or PrenAl.
        /// </summary>
        public string FormatoData { get; set; }
        public string IdTermCond { get; set; }
        public string ImportoNoShow { get; set; }
        /// <summary>
        /// Stays null unless assigned, so billing fields must be guarded before access.
        /// </summary>
        public DatiFatturazione DatiFatturazione { get; set; }
    }
}
