/*
 * Builds lists for the UI. GetCtrHotel loads every hotel contract with its references, seasons,
 * dates, room types and prices in one query. It builds a matching tree of model objects one level
 * at a time. GetColori lists the names of the predefined WPF brushes. Both lists include one empty
 * entry, so a blank item can be chosen.
 */
using System.Linq;
using Arrivi.Model;
using System.Collections.ObjectModel;
using System.Data;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using System.Reflection;
using System.Windows.Media;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        internal ObservableCollection<Ctrhotel> GetCtrHotel()
        {
            ObservableCollection<Ctrhotel> oResults = new ObservableCollection<Ctrhotel>();
            // The empty placeholder goes through the same sort at the end, so where it ends up
            // depends on its own Descrizione value.
            oResults.Add(new Ctrhotel());
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // A nested projection loads each contract with bridator references, seasons, dates,
                // room types and prices, so the loops below need no further queries.
                var q = from Tctr in dbContext.ctrhotel
                        select new { listino = Tctr, riferimenti = from Trif in Tctr.ctrhotelriferimenti select new { riferimento = Trif, stagioni = from Tstag in Trif.ctrhotelstagioni select new { stagione = Tstag, datestagione = from Tdate in Tstag.ctrhoteldate select new { datastagione = Tdate }, tipologie = from Ttip in Tstag.ctrhoteltipologie select new { tipologia = Ttip, prezzi = from Tprez in Ttip.ctrhotelprezzi select new { prezzo = Tprez } } } } };

                // The query is deferred and only runs here. All enumeration must therefore happen
                // before the context is disposed at the end of the using block.
                foreach (var s in q)
                {
                    Ctrhotel Scontigruppo = new Ctrhotel();
                    // Each level follows the same pattern: create a model object and pass it to
                    // CopiaProprieta with its row. Then set its child lists to new empty
                    // collections before the inner loop adds to them.
                    Libreria.GestioneDB.CopiaProprieta(s.listino, Scontigruppo);
                    Scontigruppo.ListaRiferimenti = new ObservableCollection<Ctrhotelriferimenti>();
                    // This contract-wide list collects the dates of every season under every
                    // reference of this contract.
                    Scontigruppo.ListaDate = new ObservableCollection<Ctrhoteldate>();

                    foreach (var o in s.riferimenti)
                    {
                        Ctrhotelriferimenti Sscontigruppo = new Ctrhotelriferimenti();
                        Libreria.GestioneDB.CopiaProprieta(o.riferimento, Sscontigruppo);
                        Sscontigruppo.ListaStagioni = new ObservableCollection<Ctrhotelstagioni>();
                        foreach (var g in o.stagioni)
                        {
                            Ctrhotelstagioni Lpersonecontigruppo = new Ctrhotelstagioni();
                            Libreria.GestioneDB.CopiaProprieta(g.stagione, Lpersonecontigruppo);
                            Lpersonecontigruppo.ListaDate = new ObservableCollection<Ctrhoteldate>();
                            // A season with no dates leaves its own ListaDate empty and adds
                            // nothing to the contract-wide list.
                            foreach (var l in g.datestagione)
                            {
                                Ctrhoteldate Sspecificapersonecontigruppo = new Ctrhoteldate();
                                Libreria.GestioneDB.CopiaProprieta(l.datastagione, Sspecificapersonecontigruppo);
                                Lpersonecontigruppo.ListaDate.Add(Sspecificapersonecontigruppo);
                                Scontigruppo.ListaDate.Add(Sspecificapersonecontigruppo); //ho messo una lista date unica non legata a riferimenti o stagioni, questo aggiorna allo stesso tempo sia la lista a livello di listino sia a livello di riferimento e stagione
                            }
                            Lpersonecontigruppo.ListaTipologie = new ObservableCollection<Ctrhoteltipologie>();
                            foreach (var p in g.tipologie)
                            {
                                Ctrhoteltipologie SscontigruppoLinenuove = new Ctrhoteltipologie();
                                Libreria.GestioneDB.CopiaProprieta(p.tipologia, SscontigruppoLinenuove);

                                SscontigruppoLinenuove.ListaPrezzi = new ObservableCollection<Ctrhotelprezzi>();
                                foreach (var z in p.prezzi)
                                {
                                    Ctrhotelprezzi Zacquireentratecontigruppo = new Ctrhotelprezzi();
                                    Libreria.GestioneDB.CopiaProprieta(z.prezzo, Zacquireentratecontigruppo);
                                    SscontigruppoLinenuove.ListaPrezzi.Add(Zacquireentratecontigruppo);
                                }
                                Lpersonecontigruppo.ListaTipologie.Add(SscontigruppoLinenuove);
                            }
                            Sscontigruppo.ListaStagioni.Add(Lpersonecontigruppo);
                        }
                        Scontigruppo.ListaRiferimenti.Add(Sscontigruppo);
                    }
                    // Only the contract-wide list is sorted, newest start first: dates starting 1
                    // June and 1 March come out June then March. Each season's ListaDate keeps the
                    // query order. The new collection holds the same date objects the seasons
                    // hold.
                    Scontigruppo.ListaDate = new ObservableCollection<Ctrhoteldate>(Scontigruppo.ListaDate.OrderByDescending(o => o.DataInizio));
                    oResults.Add(Scontigruppo);
                }
                // Contracts are sorted by Descrizione only after all of them are built. The sorted
                // copy is created before the context is disposed.
                return new ObservableCollection<Ctrhotel>(oResults.OrderBy(o => o.Descrizione)); 
            }
        }

        internal ObservableCollection<Tabelle> GetColori()
        {
            ObservableCollection<Tabelle> oResults = new ObservableCollection<Tabelle>();
            // Brushes exposes its predefined brushes as properties, so their names become the
            // descriptions. Reflection does not guarantee any particular property order.
            foreach (PropertyInfo prop in typeof(Brushes).GetProperties())
                oResults.Add(new Tabelle() { Descrizione = prop.Name }); 
            // Unlike GetCtrHotel, the blank entry is inserted after the loop at index 0, so it is
            // always first.
            oResults.Insert(0, new Tabelle());
            return oResults;
        }
    }
}
