/*
 * Loads advance payments with the amount still available on each, either every advance open for a
 * guest component or the one advance a given cash document draws on. Each method opens its own
 * LibreriaDBContext, joins each advance to the cash document that recorded it and sums the detail
 * lines that consumed it, giving Importo, Utilizzato and Residuo on a Model.Cassaacconti. When the
 * remainder equals the document total, the date-and-number summary is swapped for a full property
 * copy of the document and its tax lines through GestioneDB.CopiaProprieta.
 */
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.Data;
using System.Collections.ObjectModel;
using System.Media;

using Main;
using LibreriaHotel;
using LibreriaHotel.Converters;
using Libreria;
using Libreria.ObjectSerialize;

using CassaHotel.Model;
using CassaHotel.Converters;
using CassaHotel.Enum;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {

        /// <summary>
        /// Returns advances of the given document type that belong to the component, or to its
        /// booking when the advance names no component; when the component is not flagged present
        /// the list comes back empty.
        /// </summary>
        internal ObservableCollection<CassaHotel.Model.Cassaacconti> CaricaCassaAcconti(int idcomponente, string tipodocumento)
        {
            ObservableCollection<CassaHotel.Model.Cassaacconti> listacassaacconti = new ObservableCollection<CassaHotel.Model.Cassaacconti>();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {

                // First throws if no component has this id, so callers must pass an existing one.
                var querycomp = (from Tcomp in DNROC.prenotazionicomponenti
                                 where (Tcomp.Id == idcomponente)
                                 select new { componente = Tcomp, idprenotazione = Tcomp.prenotazionidettaglio.IdPrenotazione }).First();

                if (querycomp.componente.swPresente==true)
                {

                    // Each advance's detail lines are loaded inside the projection, so the amount
                    // already used can be summed per advance without a further query.
                    var queryacconti = (from Tcassaacconti in DNROC.cassaacconti
                                        join Tcassa in DNROC.cassa on Tcassaacconti.IdCassa equals Tcassa.Id
                                        where (Tcassaacconti.IdPrenotazioniComponenti == idcomponente || (Tcassaacconti.IdPrenotazioniComponenti==null && Tcassaacconti.IdPrenotazione!=null && Tcassaacconti.IdPrenotazione == querycomp.idprenotazione)) && Tcassa.TipoDocumento==tipodocumento
                                        select new { cassaacconti=Tcassaacconti, cassa=Tcassa, cassadettaglio=DNROC.cassadettaglio.Where(z => z.IdCassaAcconti == Tcassaacconti.Id).ToList()}).ToList();
                    foreach (var item in queryacconti)
                    {
                        Model.Cassa s = new Model.Cassa();

                        s.DataDocumento = item.cassa.DataDocumento;
                        s.NumeroDocumento = item.cassa.NumeroDocumento;
                        Model.Cassaacconti cassaacc = new Model.Cassaacconti();
                        cassaacc.Id = item.cassaacconti.Id;
                        cassaacc.CassaAcconto = s;
                        cassaacc.Importo = item.cassaacconti.Importo;
                        cassaacc.Utilizzato = 0;
                        if (item.cassadettaglio != null)
                            cassaacc.Utilizzato = item.cassadettaglio.Select(x => x.Valore).Sum().Value;
                        cassaacc.Residuo = cassaacc.Importo - cassaacc.Utilizzato;
                        // Advances that are fully used or overdrawn (Residuo zero or negative) are
                        // left out of the result.
                        if (cassaacc.Residuo>0)
                            listacassaacconti.Add(cassaacc);

                        // A remainder equal to the document total means the advance is untouched,
                        // so the full document and bridator tax lines replace the date-and-number
                        // summary.
                        if (cassaacc.Residuo == item.cassa.TotaleDocumento)
                        {
                            // The object was already added to the list above, so replacing its
                            // CassaAcconto here still shows in the returned collection because the
                            // list holds the same reference.
                            cassaacc.CassaAcconto = new Model.Cassa();

                            cassaacc.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                            GestioneDB.CopiaProprieta(item.cassa, cassaacc.CassaAcconto);
                            foreach (var itemx in item.cassa.cassaiva)
                            {
                                Cassaiva itemi = new Cassaiva();
                                GestioneDB.CopiaProprieta(itemx, itemi);
                                cassaacc.CassaAcconto.ListaIva.Add(itemi);
                            }
                        }

                    }

                }


            }


            // Sorted by the date on CassaAcconto, which is the summary date or, for untouched
            // advances, the date copied with the full document.
            var orderedList = new ObservableCollection<CassaHotel.Model.Cassaacconti>(listacassaacconti.OrderBy(o => o.CassaAcconto.DataDocumento));

            return orderedList;
        }


        /// <summary>
        /// Returns the advance that the cash document idcassa draws on, with the remainder computed
        /// as if that document had not used it; returns null when the document has no detail lines
        /// or the advance is not found.
        /// </summary>
        internal CassaHotel.Model.Cassaacconti CaricaCassaAcconto(int idcassa)
        {

            CassaHotel.Model.Cassaacconti item = null;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {

                // Only the first detail line of the document is used to identify the advance, so a
                // document drawing on several advances yields just one of them.
                var itemd = DNROC.cassadettaglio.FirstOrDefault(x => x.IdCassa == idcassa);
                if (itemd!=null)
                {
                    // The advance is picked by the id taken from that detail line.
                    var queryacconti = (from Tcassaacconti in DNROC.cassaacconti
                                        join Tcassa in DNROC.cassa on Tcassaacconti.IdCassa equals Tcassa.Id
                                        select new { cassaacconti = Tcassaacconti, cassadettaglio = DNROC.cassadettaglio.Where(z => z.IdCassaAcconti == Tcassaacconti.Id).ToList(), cassa = Tcassa }).FirstOrDefault(z=>z.cassaacconti.Id== itemd.IdCassaAcconti);
                    
                    if (queryacconti!=null)
                    {
                        Model.Cassa s = new Model.Cassa();

                        s.DataDocumento = queryacconti.cassa.DataDocumento;
                        s.NumeroDocumento = queryacconti.cassa.NumeroDocumento;
                        item = new Model.Cassaacconti();
                        item.Id = queryacconti.cassaacconti.Id;
                        item.CassaAcconto = s;
                        item.Importo = queryacconti.cassaacconti.Importo;
                        item.Utilizzato = 0;
                        if (queryacconti.cassaacconti.cassadettaglio != null)
                            item.Utilizzato = queryacconti.cassaacconti.cassadettaglio.Where(x=>!(x.IdCassa==idcassa)).Select(x => x.Valore).Sum().Value;
                        item.Residuo = item.Importo - item.Utilizzato;

                        // Same test as in the list method: an untouched advance carries bridator full
                        // document and tax lines.
                        if (item.Residuo == queryacconti.cassa.TotaleDocumento)
                        {
                            item.CassaAcconto = new Model.Cassa();

                            item.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                            GestioneDB.CopiaProprieta(queryacconti.cassa, item.CassaAcconto);
                            foreach (var itemx in queryacconti.cassa.cassaiva)
                            {
                                Cassaiva itemi = new Cassaiva();
                                GestioneDB.CopiaProprieta(itemx, itemi);
                                item.CassaAcconto.ListaIva.Add(itemi);
                            }
                        }
                    }
                }

        
            }

            // Stays null when either lookup finds nothing.
            return item;
        }

    }
}
