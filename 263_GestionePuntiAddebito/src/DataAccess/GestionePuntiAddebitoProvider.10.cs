/*
 * Reads and writes billing data, opening a fresh LibreriaDBContext in each method, so calls share
 * no state and need no order. CaricaCassaAcconti lists a guest's deposits at a property that still
 * have money left. Each one comes with a trimmed copy of its document and the document's tax
 * lines. AggiungiPuntoAddebito inserts a charge point for a resource.
 * AggiornaStatoGestionePuntiAddebito sets state "A" on an existing management record.
 */
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
    {
        /// <summary>
        /// Returns only deposits with a positive remaining amount. The collection is empty when the
        /// guest has none at the property.
        /// </summary>
        public ObservableCollection<Cassaacconti> CaricaCassaAcconti(int idstruttura, int idanagrafica)
        {
            ObservableCollection<Cassaacconti> ListaCassaAcconti = new ObservableCollection<Cassaacconti>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Only deposits whose own document belongs to the given property and is in the
                // given guest's name are read. For each deposit, bridator tax lines and the total drawn
                // from it are loaded in the same query.
                var ListaDB = BRIRAFEN.cassaacconti
                                   .Join(BRIRAFEN.cassa, Tacc => Tacc.IdCassa, Tcassa => Tcassa.Id, (Tacc, Tcassa) => new { Tacc = Tacc, Tcassa = Tcassa })
                                   .Where(h => (h.Tcassa.IdStrutturaRicettiva == idstruttura && h.Tcassa.IdAnagraficaIntestatario == idanagrafica))
                                   .Select(h => new
                                   {
                                       cassaacconti = h.Tacc,
                                       cassa = h.Tcassa,

                                       cassaiva = BRIRAFEN.cassaiva.Where(z => z.IdCassa == h.Tcassa.Id).ToList(),


                                       cassadettaglio = (h.Tacc == null) ? (decimal?)null : 
                                                         BRIRAFEN.cassadettaglio.Join(BRIRAFEN.cassa, Tcassadett => Tcassadett.IdCassa, Tcas => Tcas.Id, (Tcassadett, Tcas) => new { Tcassadett = Tcassadett, Tcas = Tcas })
                                                                               .Where(d => (d.Tcassadett.IdCassaAcconti == h.Tacc.Id) && (d.Tcas.swDifferito == null || d.Tcas.swDifferito == false))
                                                                               .Sum(d => d.Tcassadett.Valore)
                                   }).ToList();
                foreach (var item in ListaDB)
                {

                    // The used amount sums the detail lines that point at this deposit. A line
                    // counts only when the document holding it has swDifferito null or false, so
                    // deferred documents do not reduce the deposit.
                    decimal? importoutilizzato = item.cassadettaglio;
                    decimal utilizzato = importoutilizzato.Value;

                    // Example: a 500 deposit with 300 drawn gives residuo 200 and is kept. With
                    // 500 drawn, residuo is 0 and the check below leaves the deposit out.
                    decimal residuo = item.cassaacconti.Importo - utilizzato;

                    if (residuo > 0)
                    {

                        Cassaacconti cassaacconti = new Cassaacconti();

                        GestioneDB.CopiaProprieta(item.cassaacconti, cassaacconti);
                        // Only the document's id, date, number, section and type are copied onto a
                        // new Cassa, not the whole entity.
                        cassaacconti.CassaAcconto = new Cassa();
                        cassaacconti.CassaAcconto.Id = item.cassa.Id;
                        cassaacconti.CassaAcconto.DataDocumento = item.cassa.DataDocumento;
                        cassaacconti.CassaAcconto.NumeroDocumento = item.cassa.NumeroDocumento;
                        cassaacconti.CassaAcconto.Sezionale = item.cassa.Sezionale;
                        cassaacconti.CassaAcconto.TipoDocumento = item.cassa.TipoDocumento;
                        cassaacconti.Utilizzato = utilizzato;
                        cassaacconti.Residuo = residuo;

                        //iva
                        cassaacconti.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();

                         // Each tax line read for the deposit's document is copied into a new
                         // Cassaiva and added to that document's ListaIva.
                         foreach (var item2 in item.cassaiva){
                            Cassaiva cassaiva = new Cassaiva();
                            GestioneDB.CopiaProprieta(item2, cassaiva);
                            cassaacconti.CassaAcconto.ListaIva.Add(cassaiva);

                        }
                        ListaCassaAcconti.Add(cassaacconti);

                    }


                }

            }
            return ListaCassaAcconti;

        }
        public void AggiungiPuntoAddebito(int idrisorsa)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.puntiaddebito puntoaddebito = new Libreria.Model.puntiaddebito();
                puntoaddebito.IdRisorse = idrisorsa;

                // Every new charge point gets code "1" and type "P". Nothing here looks for an
                // existing point on the same resource, so each call adds another row.
                puntoaddebito.Codice = "1";
                puntoaddebito.Tipo = "P"; //dal punto di addebito

                BRIRAFEN.puntiaddebito.Add(puntoaddebito);
                BRIRAFEN.SaveChanges();
            }
        }
        public void AggiornaStatoGestionePuntiAddebito(int idgestionepuntiaddebito)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var gestionepuntiaddebito = BRIRAFEN.gestionepuntiaddebito.FirstOrDefault(z => z.Id == idgestionepuntiaddebito);

                // An unknown id returns without saving anything and without telling the caller.
                if (gestionepuntiaddebito == null)
                    return;
                gestionepuntiaddebito.Stato = "A";

                BRIRAFEN.SaveChanges();
            }
        }

    }
}
