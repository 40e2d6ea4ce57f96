/*
 * Loads the balance-sheet taxonomies, the notes (NI) taxonomies and the NI schedules from
 * LibreriaFilesContext into ObservableCollections for binding. Each method opens its own context,
 * reads one table (some add a correlated lookup per row), and copies every entity into a new
 * instance through GestioneDB.CopiaProprieta. The returned objects are therefore separate from the
 * context, which is disposed before the method returns. The class keeps no state, so the methods
 * can be called in any order. GetTassonomieEsercizi and GetTassonomiaNIEsercizio also fill in
 * related descriptions and display settings on the copies.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;

using System.Windows;

using Libreria;
using Libreria.DataContext;
using Libreria.Model;

using BilancioCEE.Model;



namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    {
        /// <summary>
        /// Holds no state; every method creates and disposes its own context.
        /// </summary>
        public BilancioCEEProvider() { }

        /// <summary>
        /// Legge tutte le tassonomie da archivio e le caraica in ls
        /// </summary>
        internal ObservableCollection<Tassonomiabilanci> GetTassonomie()
        {
            ObservableCollection<Tassonomiabilanci> tassonomie = new ObservableCollection<Tassonomiabilanci>();
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                // This query is not materialized with ToList, so it runs only when the foreach
                // enumerates it, and that loop has to stay inside the using block.
                var data = from Tasso in ctx.tassonomiabilanci
                           select new
                           {
                               Tassonomiabilanci = Tasso
                           };
                foreach (var e in data)
                {
                    Tassonomiabilanci stab = new Tassonomiabilanci();
                    // Copies into a new object rather than adding the queried entity, so the
                    // caller never holds a row from the disposed context.
                    GestioneDB.CopiaProprieta(e.Tassonomiabilanci, stab);
                    tassonomie.Add(stab);
                }
            }
            return tassonomie;
        }

        /// <summary>
        /// Restituisce l'elenco delle tassonomie degli esercizi associati alle varie tassonomie
        /// </summary>
        internal ObservableCollection<Tassonomiabilanciesercizi> GetTassonomieEsercizi()
        {
            ObservableCollection<Tassonomiabilanciesercizi> ListaTassonomie = new ObservableCollection<Tassonomiabilanciesercizi>();
            using(LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                // For each exercise row, the correlated subquery loads the matching parent
                // taxonomy rows. ToList runs the whole query while the context is still open.
                var data = (from Tasso in ctx.tassonomiabilanciesercizi
                          select new
                          {
                              Tassonomiabilanciesercizi = Tasso,
                              Tassonomiabilaci = ctx.tassonomiabilanci.Where(tb => tb.Id == Tasso.IdTassonomia).ToList()
                          }).ToList();
                foreach(var x in   data)
                {
                    Tassonomiabilanciesercizi stab = new Tassonomiabilanciesercizi();
                    GestioneDB.CopiaProprieta(x.Tassonomiabilanciesercizi, stab);
                    // First throws InvalidOperationException if no taxonomy has an Id equal to
                    // IdTassonomia, so every exercise row needs an existing parent.
                    stab.Tassonomia = x.Tassonomiabilaci.First().Tassonomia;

                    // Visible and enabled are only defaults. On both branches below swEnabled ends
                    // up false, and only the visibility depends on swCalcolato.
                    stab.swVisibile = Visibility.Visible;
                    stab.swEnabled = true;
                    if (stab.swCalcolato == true) // A swCalcolato true vengono resi inattivi i campi value
                    {
                        stab.swVisibile = Visibility.Hidden;
                        stab.swEnabled = false;
                    }
                    else
                        stab.swEnabled = false;

                    // A stored FontWeight of true gives ExtraBold, and any other value gives
                    // Normal. This replaces whatever the property copy put into the field.
                    if (x.Tassonomiabilanciesercizi.FontWeight == true)
                        stab.FontWeight = FontWeights.ExtraBold;
                    else
                        stab.FontWeight = FontWeights.Normal;
                    ListaTassonomie.Add(stab);
                }
            }
            return(ListaTassonomie);
        }

        /// <summary>
        /// Restituisce l'elenco delle tassonomi della NI attiva
        /// </summary>
        internal ObservableCollection<Tassonomiani> GetTassonomiaNI()
        {
            ObservableCollection<Tassonomiani> listaTassonomie = new ObservableCollection<Tassonomiani>();
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                // The schedule rows are read with no filter, so the result holds every row in
                // tassonomiani.
                var data = (from Tassoni in ctx.tassonomiani
                           select new
                           {
                               Tassonomiani = Tassoni
                           }).ToList();
                foreach (var x in data)
                {
                    Tassonomiani stab = new Tassonomiani();
                    GestioneDB.CopiaProprieta(x.Tassonomiani, stab);
                    listaTassonomie.Add(stab);
                }                        
                // Returning from inside the using block still disposes the context. Every copy is
                // made by this point.
                return listaTassonomie;
            }
        }

        /// <summary>
        /// Restituisce l'elenco della tassonomia della pp.nn associata all'esercizio
        /// </summary>
        internal ObservableCollection<Tassonomianiesercizio> GetTassonomiaNIEsercizio()
        {
            ObservableCollection<Tassonomianiesercizio> ListaTassonomieNI = new ObservableCollection<Tassonomianiesercizio>();
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                // Each NI exercise entry is paired with the schedules whose Id equals its
                // IdProspetto, usually zero or one.
                var data = (from Tassoni in ctx.tassonomianiesercizio
                            select new
                            {
                                Tassonomiani = Tassoni,
                                prospettoni = ctx.prospettini.Where((tb => tb.Id == Tassoni.IdProspetto)).ToList()
                            }).ToList();
                foreach( var x in data)
                {
                    Tassonomianiesercizio stab = new Tassonomianiesercizio();

                    GestioneDB.CopiaProprieta(x.Tassonomiani, stab);
                    
                    // An entry with no matching schedule is still added, but bridator description
                    // fields keep whatever CopiaProprieta left in them.
                    if (x.prospettoni != null && x.prospettoni.Count() > 0)
                    {
                        // When more than one schedule matches, only the first gives its full and
                        // short descriptions.
                        stab.DescrizioneProspetto = x.prospettoni.First().Descrizione;
                        stab.DescrizioneBreve = x.prospettoni.First().DescrizioneBreve;
                    }
                    
                    ListaTassonomieNI.Add(stab);
                }
                return ListaTassonomieNI;
            }
        }

        /// <summary>
        /// Restituisce l'elenco dei prospetti della NI attiva
        /// </summary>
        internal ObservableCollection<Prospettini> GetProspettiNI()
        {
            ObservableCollection<Prospettini> ListaProspettiNI = new ObservableCollection<Prospettini>();
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                var data = (from Tprospettini in ctx.prospettini
                           select new
                           {
                               ProspettiNI = Tprospettini,
                               ProspettoEsercizio = ctx.prospettiniesercizio.Where(tprospettiese => tprospettiese.IdProspetto == Tprospettini.Id).ToList()
                            }).ToList();
                foreach(var x in  data)
                {
                    Prospettini stab = new Prospettini();
                    GestioneDB.CopiaProprieta(x.ProspettiNI, stab);

                    // The Id is set again after the general property copy, so the key of the new
                    // item matches the source row.
                    stab.Id = x.ProspettiNI.Id;
                    // A new empty collection is created even when a schedule has no exercise rows,
                    // so ListaProspettiEsercizio is never null on returned items.
                    stab.ListaProspettiEsercizio = new ObservableCollection<Prospettiniesercizio>();
                    
                    foreach (var PEs in x.ProspettoEsercizio)
                    {
                        Prospettiniesercizio stabes = new Prospettiniesercizio();
                        // Each child row is copied into its own Prospettiniesercizio, so the
                        // nested list is also separate from the context.
                        GestioneDB.CopiaProprieta(PEs, stabes);
                        stab.ListaProspettiEsercizio.Add(stabes);
                    }
                    ListaProspettiNI.Add(stab);
                }
            }
            return ListaProspettiNI;
        }
    }
}
