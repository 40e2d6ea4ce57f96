/*
 * Reads and writes hotel-till data, opening a new LibreriaDBContext for each call and copying
 * database rows into model objects. One method merges the prenotazioni of a till's client in a
 * date range with the cassaacconti already recorded on that till. Another rebuilds a deposit's VAT
 * lines from stored rows and subtracts what other non-deferred tills have already used. Other
 * methods list the company's FT and NC documents, insert a clifor row, and list or update
 * tabellafe rows. No state is kept between calls.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using CassaHotel.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Clifor = CassaHotel.Model.Clifor;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Works in two passes. First it adds each prenotazioni row of cassa.IdCliente whose
        /// DataInizio falls between datainizio and datafine, both ends included. Then it applies
        /// every cassaacconti row of this till that has a booking, so the result can also hold
        /// bookings outside the range.
        /// </summary>
        internal ObservableCollection<PrenotazioniAcconti> CaricaPrenotazioniAcconti(Cassa cassa, DateTime datainizio, DateTime datafine)
        {
            var distinta = new ObservableCollection<PrenotazioniAcconti>(); ;
            using (var DBCassa = new LibreriaDBContext())
            {
                foreach (var pre in DBCassa.prenotazioni.Where(x => x.IdClifor == cassa.IdCliente && x.DataInizio>=datainizio && x.DataInizio<=datafine))
                {
                    var item = new PrenotazioniAcconti();

                    item.Progressivo = pre.Progressivo;
                    item.Descrizione = pre.Descrizione;
                    item.DataInizio = pre.DataInizio;
                    item.DataFine = pre.DataFine;
                    distinta.Add(item);
                }

                foreach (var acconto in DBCassa.cassaacconti.Where(x => x.IdCassa == cassa.Id && x.IdPrenotazione != null))
                {
                    // Entries are matched on Progressivo. A deposit whose booking was not found in
                    // the first pass gets its own new entry.
                    var pre = distinta.FirstOrDefault(x => x.Progressivo == acconto.prenotazioni.Progressivo);
                    if (pre == null)
                    {
                        pre = new PrenotazioniAcconti();
                        pre.Progressivo = acconto.prenotazioni.Progressivo;
                        pre.Descrizione = acconto.prenotazioni.Descrizione;
                        pre.DataInizio = acconto.prenotazioni.DataInizio;
                        pre.DataFine = acconto.prenotazioni.DataFine;
                        distinta.Add(pre);
                    }

                    // The matched entry takes this deposit's Importo and Id and is flagged
                    // swDisabilitato. If two deposits point to the same booking, the later one
                    // overwrites the earlier.
                    pre.ImportoAttribuito = acconto.Importo;
                    pre.swDisabilitato = true;
                    pre.IdCassaAcconti = acconto.Id;
                }
            }

            // Sorting happens after both passes, so entries added only for a deposit also end up
            // in DataInizio order.
            var lista = new ObservableCollection<PrenotazioniAcconti>(distinta.OrderBy(x => x.DataInizio));
            return lista;
        }

        /// <summary>
        /// Controllo dell'Iva dell'acconto.
        /// se esistono delle fatture precedenti che hanno gia liquidato l'acconto allora l'iva viene ridotta
        ///
        /// </summary>
        /// <param name="item"></param>
        /// <param name="idcassa"></param>
        /// <returns></returns>
        internal ObservableCollection<Cassaiva> ControlloIvaAcconto(Cassaacconti item, int idcassa)
        {
            // This copy of the incoming list is what gets returned when no other till references
            // the deposit. item.CassaAcconto.ListaIva itself is replaced from the database in
            // every case.
            var listaiva = new ObservableCollection<Cassaiva>(item.CassaAcconto.ListaIva);
            using (var DBCassa = new LibreriaDBContext())
            {
                // The list is rebuilt from the cassaiva rows stored for the deposit's till. This
                // way the subtractions below start from the stored figures and not from values
                // already reduced in memory.
                item.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                // prendo i dati presenti su db per la prima volta in cui sono stati storicizzati
                foreach (var x in DBCassa.cassaiva.Where(x => x.IdCassa == item.CassaAcconto.Id))
                {
                    var iva = new Cassaiva();
                    x.CopiaProprieta(iva);
                    item.CassaAcconto.ListaIva.Add(iva);
                }

                // ricerco la presenza dello stesso acconto su altre fatture riportando lo scarico dell'iva
                var CassaDettaglioCollection = new ObservableCollection<Libreria.Model.cassadettaglio>(DBCassa.cassadettaglio
                    .Include("cassa")
                    .Include("cassa.cassaiva")
                    .Include("cassa.cassaiva.codiciiva")
                    .Where(x => x.IdCassaAcconti == item.Id && x.cassa.swDifferito == null && x.IdCassa != idcassa));
                // The recomputed list becomes the result only when at least one cassadettaglio row
                // on another non-deferred till points to this deposit.
                if (CassaDettaglioCollection.Count() != 0)
                {
                    foreach (var itemdettaglio in CassaDettaglioCollection)
                    {
                        foreach (var itemiva in itemdettaglio.cassa.cassaiva)
                        {
                            // Only VAT codes already present on the deposit are reduced. Codes
                            // that appear only on the other document are ignored.
                            var iva = item.CassaAcconto.ListaIva.FirstOrDefault(x => x.CodiceIva == itemiva.CodiceIva);
                            if (iva != null)
                            {
                                // If the other document's line for this code (imponibile plus
                                // imposta) equals the detail Valore exactly, that line's full
                                // amounts are subtracted.
                                if (itemiva.Imponibile + itemiva.Imposta.ToDecimal() == itemdettaglio.Valore)
                                {
                                    // metto a zero i valori
                                    iva.Imponibile -= itemiva.Imponibile;
                                    iva.Imposta = iva.Imposta.SottraiValore(itemiva.Imposta);
                                }
                                else
                                {
                                    // separo iva e imponibile
                                    var vtotale = itemdettaglio.Valore.Value / (1 + itemiva.codiciiva.Aliquota.ToDecimal() / 100);
                                    // Otherwise Valore is treated as VAT-inclusive and split by
                                    // the code's Aliquota. For example, Valore 122 at Aliquota 22
                                    // gives 122 / 1.22 = 100 as imponibile and 22 as imposta, and
                                    // both are subtracted.
                                    var vtotaleiva = itemdettaglio.Valore.Value - vtotale;
                                    // e scalo li importi
                                    iva.Imponibile -= vtotale;
                                    iva.Imposta -= vtotaleiva;
                                }
                            }
                        }
                    }

                    listaiva = new ObservableCollection<Cassaiva>(item.CassaAcconto.ListaIva);
                }
            }

            return listaiva;
        }



        /// <summary>
        /// Elenco delle fatture e note di credito dell'azienda comprese
        /// nell'intervallo di date e di numeri indicato.
        /// </summary>
        /// <param name="dallaData"></param>
        /// <param name="allaData"></param>
        public ObservableCollection<Cassa> GetDocumentiFE(int idazienda, DateTime dallaData, DateTime allaData, int dalNumero, int alNumero)
        {
            // Each matching document is loaded in full through CaricaDatiCassa, then the list is
            // sorted.
            var ListaRisultato = new ObservableCollection<Cassa>();
            IQueryable<Libreria.Model.cassa> query;
            ObservableCollection<Libreria.Model.cassa> ListaDocumenti;
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The company is matched through strutturericettive.IdAzienda. The date and number
                // bounds are both inclusive, and both must hold.
                query =
                    from Tcassa in BRIRAFEN.cassa
                    where Tcassa.strutturericettive.IdAzienda == idazienda
                          && ( Tcassa.TipoDocumento == "FT" || Tcassa.TipoDocumento == "NC" ) && 
                          Tcassa.DataDocumento >= dallaData && Tcassa.DataDocumento <= allaData &&
                    Tcassa.NumeroDocumento>=dalNumero && Tcassa.NumeroDocumento <= alNumero
                    select Tcassa;
                ListaDocumenti = new ObservableCollection<Libreria.Model.cassa>(query);
                // CaricaDatiCassa runs once per document while the outer context is still open. A
                // range with many documents therefore means that many separate loads.
                foreach (var item in ListaDocumenti) ListaRisultato.Add(CaricaDatiCassa(item.Id));
            }

            // The sort order is TipoDocumento, then Sezionale, NumeroDocumento and NumeroCassa.
            // Because "FT" sorts before "NC" alphabetically, all FT documents come first.
            var datitabella =
                new ObservableCollection<Cassa>(ListaRisultato.OrderBy(o => o.TipoDocumento).ThenBy(o => o.Sezionale).ThenBy(o => o.NumeroDocumento)
                    .ThenBy(o => o.NumeroCassa));
            return datitabella;


        }


        /// <summary>
        /// Always adds a new clifor row built from cliforCorrente's properties; it never looks for
        /// an existing row.
        /// </summary>
        internal void AggiornaClifor(Clifor cliforCorrente)
        {
            using (var DBCassa = new LibreriaDBContext())
            {
                var clifor = new Libreria.Model.clifor();
                cliforCorrente.CopiaProprieta(clifor);
                DBCassa.clifor.Add(clifor);
                DBCassa.SaveChanges();
                // EF Core fills the generated key during SaveChanges. Copying it back means the
                // caller's object refers to the saved row afterwards.
                cliforCorrente.Id = clifor.Id;
            }
        }


        internal ObservableCollection<FatturazioneElettronica.Model.Tabellafe> GetTabellaFe(int idazienda)
        {
            var ListaRisultato = new ObservableCollection<FatturazioneElettronica.Model.Tabellafe>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {


                // Only rows of the company with Provenienza "A" and IdProvenienza 0 are listed.
                // Each row is paired with its anagrafica's RagionprineVane and with the first
                // documentiallegati row that has Provenienza "FE" and points to it.
                var prova =
                    from Ttabefe in BRIRAFEN.tabellafe
                    where Ttabefe.IdAzienda == idazienda && Ttabefe.Provenienza == "A" && Ttabefe.IdProvenienza == 0
                    select new { Ttabefe, Ttabefe.anagrafica.RagionprineVane, Allegato = BRIRAFEN.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == Ttabefe.Id) } ;


                foreach (var item in prova)
                {
                    var documento = new FatturazioneElettronica.Model.Tabellafe();
                    item.Ttabefe.CopiaProprieta(documento);
                    documento.RagionprineVane = item.RagionprineVane;
                    // When an attachment exists, its file name is put in Versione.
                    if (item.Allegato != null)
                        documento.Versione = item.Allegato.NomeFile;
                    // The Allegato column shows "*" only when swAllegato is true.
                    if (documento.swAllegato == true)
                        documento.Allegato = "*";

                    ListaRisultato.Add(documento);
                }
            }


            return ListaRisultato;
        }



        internal void AggiornaIdProvenienza(int? idtabellafe, int idcassa)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // First throws when no row matches, which includes a null idtabellafe. Once
                // IdProvenienza is set to a nonzero till Id, the row no longer appears in
                // GetTabellaFe.
                var documentoFe = (BRIRAFEN.tabellafe.First(x => x.Id == idtabellafe));
                documentoFe.IdProvenienza = idcassa;
                BRIRAFEN.SaveChanges();
            }
        }
    }
}
