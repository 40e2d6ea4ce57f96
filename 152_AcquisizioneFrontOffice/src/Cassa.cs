/*
 * Plain data holders for a till document and its child rows, with no logic and no change
 * notification. Cassa carries the header columns and seven collections. Each child class
 * (Cassaacconti, Cassadettaglio, Cassaincassi, Cassaiva, Cassatassasoggiorno) carries an IdCassa
 * that should equal the Id of its parent Cassa. Nothing here fills the collections or checks that
 * the keys agree. CassaAcconto stands apart: it has no IdCassa and repeats the document identity
 * fields (type, date, number, sezionale, till number, fiscal number) together with
 * IdStrutturaRicettiva.
 */
using System;
using System.Collections.ObjectModel;

namespace AcquisizioneFrontOffice
{
    namespace Model
    {
        /// <summary>
        /// One till document per instance. The scalar properties map to the till table. The
        /// collections below hold bridator child rows, each linked back by IdCassa.
        /// </summary>
        public class Cassa
        {
            /// <summary>
            /// Id is a plain int, so a new instance reads 0 until a stored key is assigned.
            /// </summary>
            public int Id { get; set; }
            public string TipoDocumento { get; set; }
            public DateTime DataDocumento { get; set; }
            public int NumeroDocumento { get; set; }
            /// <summary>
            /// Sezionale and NumeroCassa are bytes and hold only 0..255. Assigning an int needs an
            /// explicit cast, and in an unchecked context 300 becomes 44.
            /// </summary>
            public byte Sezionale { get; set; }
            public byte NumeroCassa { get; set; }
            public int? IdAnagraficaIntestatario { get; set; }
            public int? IdAnagraficaReferente { get; set; }
            public int? IdCliente { get; set; }
            /// <summary>
            /// swDifferito is three-state: null, true and false are distinct. ImportoDifferito is a
            /// separate nullable amount that nothing here ties to the flag.
            /// </summary>
            public bool? swDifferito { get; set; }
            public decimal? ImportoDifferito { get; set; }
            public string Camera { get; set; }
            public short? NumeroOspiti { get; set; }
            public string TipoFatturazione { get; set; }
            public string NumeroFiscale { get; set; }
            public string NumeroFiscaleAnnullato { get; set; }
            public string TipoCalcolo { get; set; }
            public string Utente { get; set; }
            /// <summary>
            /// DataRegistrazione is non-nullable and reads DateTime.MinValue on a new instance,
            /// while DataModifica and UtenteModifica stay null until set.
            /// </summary>
            public DateTime DataRegistrazione { get; set; }
            public byte? NumeroGratuita { get; set; }
            public decimal? Sconto { get; set; }
            /// <summary>
            /// TotaleDocumento is a stored value, not computed from ListaDettaglio or ListaIva, so
            /// changing child rows does not update it.
            /// </summary>
            public decimal? TotaleDocumento { get; set; }
            public decimal? ScontoCassa { get; set; }
            public decimal? CorrispettivoNonPagato { get; set; }
            public DateTime? DataArrivo { get; set; }
            public DateTime? DataPartenza { get; set; }
            public byte? ContoAcconto { get; set; }
            public string Note { get; set; }
            public decimal? TassaSoggiorno { get; set; }
            public int IdStrutturaRicettiva { get; set; }
            public string Provenienza { get; set; }
            public int? IdPrenotazioni { get; set; }
            public string Descrizione { get; set; }
            public int? IdComponentePagante { get; set; }
            public decimal? ServizioPercentuale { get; set; }
            public decimal? Servizio { get; set; }
            public decimal? ScontoPercentuale { get; set; }
            public int? CopertiNumero { get; set; }
            public decimal? CopertiImporto { get; set; }
            public decimal? ImportoSospeso { get; set; }
            public DateTime? DataModifica { get; set; }
            public string UtenteModifica { get; set; }
            public int? IdEvento { get; set; }
            public string Stato { get; set; }
            public decimal? ImportoBonus { get; set; }
            public DateTime? DataAcquisizione { get; set; }

            // fittizi
            public ObservableCollection<Model.Cassaacconti> ListaAcconti { get; set; }
            /// <summary>
            /// None of the collections has an initializer, so each reads null on a new Cassa and
            /// must be assigned before rows are added.
            /// </summary>
            public ObservableCollection<Model.Cassadettaglio> ListaDettaglio { get; set; }
            public ObservableCollection<Model.Cassaincassi> ListaIncassi { get; set; }
            public ObservableCollection<Model.Cassaiva> ListaIva { get; set; }
            /// <summary>
            /// ListaIva and ListaIvaAcconti share the Cassaiva row type. Cassaiva has no field to
            /// tell the two apart, so a row's role depends only on which list it is placed in.
            /// </summary>
            public ObservableCollection<Model.Cassaiva> ListaIvaAcconti { get; set; }
            public ObservableCollection<Model.Cassatassasoggiorno> ListaTax { get; set; }

            public ObservableCollection<Model.Addebiti> ListaAddebiti { get; set; }

        }
        /// <summary>
        /// Row of ListaAcconti. Importo is required and reads 0 when unset, while IdPrenotazione
        /// may be null.
        /// </summary>
        public class Cassaacconti
        {
            public int Id { get; set; }
            public int IdCassa { get; set; }
            public int? IdPrenotazione { get; set; }
            public decimal Importo { get; set; }
            // fittizi
            public int? IdPrenotazioniComponenti { get; set; }
        }
        /// <summary>
        /// Not to be confused with Cassaacconti, since the names differ only in letter case. This
        /// class has no IdCassa and no amount, only document identity fields.
        /// </summary>
        public class CassaAcconto
        {
            public int Id { get; set; }
            public int IdStrutturaRicettiva { get; set; }
            public string TipoDocumento { get; set; }
            public DateTime DataDocumento { get; set; }
            public int NumeroDocumento { get; set; }
            public byte Sezionale { get; set; }
            public byte NumeroCassa { get; set; }
            public string NumeroFiscale { get; set; }
        }
        public class Cassadettaglio
        {
            public int Id { get; set; }
            public int IdCassa { get; set; }
            public string Tipo { get; set; }
            public string Descrizione { get; set; }
            public int? IdServizi { get; set; }
            public int? IdReparto { get; set; }
            public int? IdCassaAcconti { get; set; }
            /// <summary>
            /// Quantita, ValoreUnitario and Valore are independent nullable values and nothing
            /// computes Valore. For 2 x 5.00 the caller must set Valore to 10.00 itself.
            /// </summary>
            public decimal? Quantita { get; set; }
            public decimal? ValoreUnitario { get; set; }
            public decimal? Valore { get; set; }
            public string CodiceIva { get; set; }
            public short? NumeroOspiti { get; set; }
            public short? Ordine { get; set; }
            public int? IdCassaDifferita { get; set; }
            public decimal? ImportoOmaggio { get; set; }
        }
        /// <summary>
        /// Row of ListaIncassi. IdTipoIncasso and Valore are non-nullable, so an unset row reads 0
        /// for both.
        /// </summary>
        public class Cassaincassi
        {
            public int Id { get; set; }
            public int IdCassa { get; set; }
            public int IdTipoIncasso { get; set; }
            public decimal Valore { get; set; }
        }
        /// <summary>
        /// Row of ListaIva or ListaIvaAcconti. Imponibile is required, while Imposta and swOmaggio
        /// may be null.
        /// </summary>
        public class Cassaiva
        {
            public int Id { get; set; }
            public int IdCassa { get; set; }
            public string CodiceIva { get; set; }
            public decimal Imponibile { get; set; }
            public decimal? Imposta { get; set; }
            public bool? swOmaggio { get; set; }
        }
        /// <summary>
        /// Row of ListaTax. Unlike the field of the same name in Cassaacconti,
        /// IdPrenotazioniComponenti here is non-nullable and reads 0 when unset.
        /// </summary>
        public class Cassatassasoggiorno
        {
            public int Id { get; set; }
            public int IdCassa { get; set; }
            public int IdPrenotazioniComponenti { get; set; }
            public decimal Valore { get; set; }
        }

    }
}
