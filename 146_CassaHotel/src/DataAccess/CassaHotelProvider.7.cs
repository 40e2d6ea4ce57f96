/*
 * Finds the advance payments recorded for one property that belong to a given client or account
 * holder, and works out how much of each is still unused. One query loads each advance with its
 * cash document, that document's VAT rows, its booking and every detail line that draws on it.
 * Advances that still have a positive balance are copied into WPF model objects, with the document
 * header and VAT list attached. These objects are collected into the returned list.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Microsoft.EntityFrameworkCore;


namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// A row matches when its client id or its holder id equals the given value, so passing
        /// both as null matches nothing and the method returns an empty collection.
        /// </summary>
        internal ObservableCollection<Model.Cassaacconti> CalcolaResiduoAcconto(int idstruttura, int? idclifor, int? idanagrafica)
        {
            ObservableCollection<Model.Cassaacconti> lovalore = new ObservableCollection<Model.Cassaacconti>();

            using (Libreria.DataContext.LibreriaDBContext dContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // Allows 300 seconds because each advance runs bridator own sub-queries for booking and
                // receipt lines.
                dContext.Database.SetCommandTimeout(300);
                // Advances are joined to their own cash document, whose VAT rows are loaded
                // eagerly. Advances tied to a booking whose Stato is "CA" are excluded. The query
                // then fetches that booking by IdPrenotazione and every detail line whose
                // IdCassaAcconti points at the advance, together with the cash document of that
                // line.
                var returnx = (from Tacc in dContext.cassaacconti
                               join Tcassa in dContext.cassa.Include("cassaiva") on Tacc.IdCassa equals Tcassa.Id
                               where Tcassa.IdStrutturaRicettiva==idstruttura && ((idclifor!=null && Tcassa.IdCliente==idclifor)
                               || (idanagrafica!=null && Tcassa.IdAnagraficaIntestatario==idanagrafica)) && (Tacc.prenotazioni==null || (Tacc.prenotazioni!=null && Tacc.prenotazioni.Stato!="CA"))
                               select new
                               {
                                     cassaacconti= Tacc, cassa = Tcassa, prenotazioni= dContext.prenotazioni.FirstOrDefault(x => x.Id == Tacc.IdPrenotazione),
                                     cassadettaglio = (from Tcassadett in dContext.cassadettaglio
                                                       join TcassaDett in dContext.cassa on Tcassadett.IdCassa equals TcassaDett.Id
                                                       where Tcassadett.IdCassaAcconti == Tacc.Id
                                                       select new
                                                       {
                                                           cassadettaglio = Tcassadett, cassa = TcassaDett
                                                       }).ToList()
                               }
                            ).ToList();

                foreach (var item in returnx)
                {
                    // Only lines whose document has swDifferito null or false reduce the advance.
                    // For example, lines of 200 and 100 on normal documents plus 50 on a deferred
                    // one give 300. With no lines the sum is 0.
                    decimal totalescalareacconto = item.cassadettaglio.Where(z => z.cassa.swDifferito ==null || z.cassa.swDifferito == false).Select(x => x.cassadettaglio.Valore).Sum().Value;
                     
                    // Continuing the example, an advance of 500 leaves a balance of 500 - 300 =
                    // 200.
                    decimal residuo = item.cassaacconti.Importo - totalescalareacconto;
                    if (item.prenotazioni!=null && item.prenotazioni.Stato=="CA" && !string.IsNullOrEmpty(item.prenotazioni.VoucherCancellazione))
                        residuo = 0;

                    // Advances that are fully used or overdrawn (balance 0 or less) are left out
                    // of the result.
                    if (residuo > 0)
                    {
                        Model.Cassaacconti TabellaWPF = new Model.Cassaacconti();
                          //copia dati acconto
                          Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassaacconti, Model.Cassaacconti>(item.cassaacconti, TabellaWPF);
                          // The header fields of the advance's own cash document are copied onto a
                          // new Cassa, so the UI can show which document issued the advance.
                          TabellaWPF.CassaAcconto = new Model.Cassa();
                          //copia dati cassa
                          TabellaWPF.CassaAcconto.Id = item.cassa.Id;
                          TabellaWPF.CassaAcconto.DataDocumento = item.cassa.DataDocumento;
                          TabellaWPF.CassaAcconto.NumeroDocumento = item.cassa.NumeroDocumento;
                          TabellaWPF.CassaAcconto.Sezionale = item.cassa.Sezionale;
                          TabellaWPF.CassaAcconto.TipoDocumento = item.cassa.TipoDocumento;
                          // Utilizzato and Residuo carry the computed amounts used and remaining,
                          // here 300 and 200.
                          TabellaWPF.Utilizzato = totalescalareacconto;
                          TabellaWPF.Residuo = residuo;
                          if (item.prenotazioni != null)
                              TabellaWPF.ProgressivoPrenotazione = item.prenotazioni.Progressivo;

                          // The object is added before bridator VAT list is filled; it is the same
                          // instance, so the list is complete by the time it is returned.
                          lovalore.Add(TabellaWPF);

                        // The VAT list starts empty for each advance and then gets one Cassaiva
                        // for each VAT row loaded with the cash document.
                        TabellaWPF.CassaAcconto.ListaIva = new ObservableCollection<Model.Cassaiva>();
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassa, Model.Cassa>(item.cassa,TabellaWPF.CassaAcconto);
                        foreach (var Ivacassa in item.cassa.cassaiva)
                        {
                            Model.Cassaiva TabellaIvaWPF = new Model.Cassaiva();
                            Libreria.GestioneDB.CopiaProprieta<Libreria.Model.cassaiva, Model.Cassaiva>(Ivacassa, TabellaIvaWPF);
                            TabellaWPF.CassaAcconto.ListaIva.Add(TabellaIvaWPF);
                        }

                    }

                }


            }

            // The collection holds only advances with a positive balance, and it is empty when
            // none match.
            return lovalore;
        }

    }
}
