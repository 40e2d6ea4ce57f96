using System;
using System.Collections.Generic;
using Libreria.DataContext;
using System.Linq;
using CalcoloCedolini.Model;
using System.Collections.ObjectModel;
namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        public void CaricaVocipaga(CalcoloCedolini.Model.Dipendenti dipendentecorrente)
        {
            // The lists are recreated on every call, so loading again replaces the earlier
            // contents instead of appending to them.
            dipendentecorrente.Contratto.ListaVocipaga = new ObservableCollection<Vocipaga>();
            dipendentecorrente.Contratto.ListaVocipagaAutomatiche = new ObservableCollection<Vocipaga>();

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {

                // This loads items for the employee's contract plus general items that are not
                // automatic. Automatic general items are loaded separately into their own list
                // below.
                var vociCarica = from vocipaga in dbContext.vocipaga.Where(vocipaga => vocipaga.IdContratto == dipendentecorrente.Contratto.Id || (vocipaga.IdContratto == null && vocipaga.TipoVoceAutomatica == null))
                                 select new
                                 {
                                     vocipaga = vocipaga,
                                     vocipagacalcoli = vocipaga.vocipagacalcoli
                                 };

                foreach (var result in vociCarica)
                {
                    Vocipaga voce = new Vocipaga();
                    voce.CalcoliDatoBase = new ObservableCollection<Vocipagacalcoli>();
                    voce.CalcoliMoltiplicatore = new ObservableCollection<Vocipagacalcoli>();

                    Libreria.GestioneDB.CopiaProprieta(result.vocipaga, voce);

                    // Calculations are split by Tipo: "D" goes to CalcoliDatoBase and "M" goes to
                    // CalcoliMoltiplicatore. Rows with any other Tipo are not copied.
                    foreach (Libreria.Model.vocipagacalcoli item in result.vocipagacalcoli.Where(x => x.Tipo == ("D")))
                    {
                        Vocipagacalcoli itemdb = new Vocipagacalcoli();

                        Libreria.GestioneDB.CopiaProprieta(item, itemdb);

                        voce.CalcoliDatoBase.Add(itemdb);
                    }
                    foreach (Libreria.Model.vocipagacalcoli item in result.vocipagacalcoli.Where(x => x.Tipo == ("M")))
                    {
                        Vocipagacalcoli itemdb = new Vocipagacalcoli();

                        Libreria.GestioneDB.CopiaProprieta(item, itemdb);

                        voce.CalcoliMoltiplicatore.Add(itemdb);
                    }
                    dipendentecorrente.Contratto.ListaVocipaga.Add(voce);
                }

                // Automatic items are copied without their calculations.
                var vociAuto = from vocipaga in dbContext.vocipaga.Where(vocipaga => vocipaga.IdContratto == null && vocipaga.TipoVoceAutomatica != null)
                               select new
                               {
                                   vocipaga = vocipaga,
                               };

                foreach (var result in vociAuto)
                {
                    Vocipaga itemdb = new Vocipaga();
                    Libreria.GestioneDB.CopiaProprieta(result.vocipaga, itemdb);
                    dipendentecorrente.Contratto.ListaVocipagaAutomatiche.Add(itemdb);
                }

                // Copio ListaVocipaga in ListaVocipagaManuali Senza riferimento per avere tutte le voci disponibili da contratto

                dipendentecorrente.Contratto.ListaVocipagaManuali = new ObservableCollection<Vocipaga>(dipendentecorrente.Contratto.ListaVocipaga.Where(x => x.IdContratto == dipendentecorrente.Contratto.Id));

                // General items, those with no contract, are added only when no contract item has
                // the same Codice. A contract-specific item therefore takes precedence over a
                // general one with a matching code.
                foreach (var itemvoce in dipendentecorrente.Contratto.ListaVocipaga.Where(x => x.IdContratto == null))
                {
                    if (dipendentecorrente.Contratto.ListaVocipagaManuali.FirstOrDefault(x => x.Codice == itemvoce.Codice) == null)
                        dipendentecorrente.Contratto.ListaVocipagaManuali.Add(itemvoce);
                }

                // This builds a new collection instance, sorted by Codice. Anything bound to the
                // previous instance will not see the sorted list.
                dipendentecorrente.Contratto.ListaVocipagaManuali = new ObservableCollection<Vocipaga>(dipendentecorrente.Contratto.ListaVocipagaManuali.OrderBy(x => x.Codice));

            }
        }
        public bool AggiornaCedoliniEventi(Dipendenti dipendentecorrente, Cedolini cedolinocorrente)
        {

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Only events not yet saved (Id 0) or that carry calculations are written; saved
                // events with an empty ListaCalcoli are left untouched in the database.
                foreach (Model.Cedolinieventi evento in dipendentecorrente.ListaCedolinieventi.Where(x => x.Id == 0 || x.ListaCalcoli.Count() != 0))
                {
                    Libreria.Model.cedolinieventi item;
                    item = dbContext.cedolinieventi.FirstOrDefault(x => x.Id == evento.Id);

                    if (item == null)
                    {
                        item = new Libreria.Model.cedolinieventi();
                        dbContext.cedolinieventi.Add(item);
                    }

                    Libreria.GestioneDB.CopiaProprieta(evento, item);
                    // Saving inside the loop makes each new row's generated key available right
                    // away, so it can be copied back to the model on the next line before the next
                    // event is handled.
                    dbContext.SaveChanges();

                    // Writing the key back means a later call updates this row instead of
                    // inserting a duplicate.
                    evento.Id = item.Id;

                }
            }
            // This returns true whenever no exception is thrown. A failed save surfaces as an
            // exception, not as false.
            return true;
        }
        public bool AggiornaCedoliniEvento(Cedolinieventi cedolinoeventocorrente)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {

                Libreria.Model.cedolinieventi evento;

                evento = dbContext.cedolinieventi.FirstOrDefault(z => z.Id == cedolinoeventocorrente.Id);
                if (evento == null)
                {
                    evento = new Libreria.Model.cedolinieventi();
                    // A missing row, including Id 0, is inserted as a new event.
                    dbContext.Add(evento);
                }

                Libreria.GestioneDB.CopiaProprieta(cedolinoeventocorrente, evento);
                dbContext.SaveChanges();
            }

            return true;
        }
        public bool CancellaCedoliniEventi(int idcedolini, int idcedolinieventi)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                {
                    Libreria.Model.cedolinieventi evento = dbContext.cedolinieventi.FirstOrDefault(x => x.Id == idcedolinieventi);
                    if (evento != null)
                    {

                        Libreria.Model.cedolinieventicalcoli itemcalcolo;
                        // Calculation rows are removed before the event itself, and only those
                        // matching both the payslip and the event ids.
                        itemcalcolo = evento.cedolinieventicalcoli.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);

                        while (itemcalcolo != null)
                        {
                            dbContext.Remove(itemcalcolo);
                            itemcalcolo = evento.cedolinieventicalcoli.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);
                        }

                        Libreria.Model.cedolinieventiedilizia itemedilizia;

                        itemedilizia = evento.cedolinieventiedilizia.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);

                        while (itemedilizia != null)
                        {
                            dbContext.Remove(itemedilizia);
                            itemedilizia = evento.cedolinieventiedilizia.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);
                        }
                        // The event is removed after bridator calculation and construction-sector rows,
                        // and everything is persisted in the single save below.
                        dbContext.Remove(evento);
                    }

                    // The save runs even when no event was found. In that case there are no
                    // pending changes.
                    return Libreria.GestioneDB.Salvadati(dbContext);

                }
            }
        }
    }
}
