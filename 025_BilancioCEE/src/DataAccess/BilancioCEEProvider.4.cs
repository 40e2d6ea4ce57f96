/*
 * Loads bookmark filters together with their bookmarks, and inserts, updates and deletes taxonomy,
 * yearly-taxonomy and prospect rows. Each method opens its own LibreriaFilesContext and disposes
 * of it before returning, so no context or tracked entity is shared between calls. The save
 * methods share one pattern: Id 0 means a new entity, otherwise the row is fetched by Id; the
 * screen model's properties are copied onto it; a new entity is added; GestioneDB.Salvadati saves;
 * and only when it returns true is the entity's Id written back to the model. The delete methods
 * fetch by Id, remove the row if found, and call Salvadati in either case.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Query;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
 
 
using System.Windows;
using BilancioCEE.Model;

namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    { 


      



        /// <summary>
        /// Builds one model per filter whose Modulo is null or "C", each holding copies of the
        /// bookmarks whose NomeTabella matches one of the filter's table names without regard to
        /// case. For example, a filter with table row "Conti" picks up bookmarks named "CONTI" and
        /// "conti". If a filter has two table rows with the same name in different case, its
        /// matching bookmarks are added twice.
        /// </summary>
        public ObservableCollection<Model.Segnalibrifiltri> CaricaSegnalibriFiltri()
        {
            // Every bookmark is loaded once, before the filter query, and is then matched in
            // memory for each filter.
            ObservableCollection<Model.Segnalibri> segnalibrielist = GestioneDB.CaricaDatiFiles<Model.Segnalibri, Libreria.Model.segnalibri>();
            ObservableCollection<Model.Segnalibrifiltri> seglist = new ObservableCollection<Model.Segnalibrifiltri>();
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                // Pairs each filter with the list of its table rows; ToList materializes the
                // result while the context is still open, since the loop below runs on these
                // objects.
                var lista = BRIRAFEN.segnalibrifiltri.Where(Tsegnalibrifiltri => Tsegnalibrifiltri.Modulo == null || Tsegnalibrifiltri.Modulo =="C").Select(Tsegnalibrifiltri => new { segnalibrifiltro = Tsegnalibrifiltri, segnalibrifiltrotabelle = BRIRAFEN.segnalibrifiltritabelle.Where(Tsegnalibrifiltritabelle => Tsegnalibrifiltritabelle.IdSegnalibriFiltri == Tsegnalibrifiltri.Id).ToList() }).ToList();

                foreach (var i in lista)
                {
                    Model.Segnalibrifiltri z = new Model.Segnalibrifiltri();
                    GestioneDB.CopiaProprieta<Libreria.Model.segnalibrifiltri, Model.Segnalibrifiltri>(i.segnalibrifiltro, z);
                    z.Segnalibri = new ObservableCollection<Model.Segnalibri>();
                    foreach (Libreria.Model.segnalibrifiltritabelle recordsft in i.segnalibrifiltrotabelle)
                    {
                        // Inside this lambda, z is the bookmark being tested, not the filter model
                        // z created above. ToUpper is called on both names, so neither NomeTabella
                        // may be null.
                        foreach (var y in segnalibrielist.Where(z => z.NomeTabella.ToUpper() == recordsft.NomeTabella.ToUpper()))
                        {
                            // Each filter gets bridator own copy of the bookmark, so editing it under
                            // one filter leaves the shared list and the other filters unchanged.
                            Model.Segnalibri C1 = new Model.Segnalibri();
                            GestioneDB.CopiaProprieta<Model.Segnalibri,Model.Segnalibri>( y, C1);
                            z.Segnalibri.Add(C1);
                        }
                    }
                    seglist.Add(z);
                }
            }
            return seglist;
        }

        /// <summary>
        /// Copies only IdSegnalibriFiltri and NomeTabella of every filter-table row, with no Modulo
        /// filter, into new models. An empty table gives an empty collection.
        /// </summary>
        public ObservableCollection<Segnalibrifiltritabelle> CaricaSegnalibriFiltriTabelle()
        {
            ObservableCollection<Segnalibrifiltritabelle> seglist = new ObservableCollection<Segnalibrifiltritabelle>();
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                foreach (var segnatab in BRIRAFEN.segnalibrifiltritabelle.Select(segnatab => segnatab))
                {
                    seglist.Add(new Segnalibrifiltritabelle() { IdSegnalibriFiltri = segnatab.IdSegnalibriFiltri, NomeTabella = segnatab.NomeTabella });
                }
                return seglist;
            }
        }

        /// <summary>
        /// Saves a taxonomy row from its screen model, inserting it when Id is 0 and updating the
        /// stored row otherwise.
        /// </summary>
        internal void AggiornaTassonomia(Tassonomiabilanci itemdarec)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                Libreria.Model.tassonomiabilanci Tassonomiabilanci=null;
                if (itemdarec.Id == 0)
                {
                    Tassonomiabilanci = new Libreria.Model.tassonomiabilanci();
                }
                else
                {
                    // FirstOrDefault gives null when no stored row has this Id.
                    Tassonomiabilanci = BRIRAFEN.tassonomiabilanci.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                }
                // Only a warning: the text is still copied and the save still runs. A
                // 350-character description shows "Descrizione > 300 350".
                if (!String.IsNullOrEmpty(itemdarec.Descrizione) && itemdarec.Descrizione.Length >300)
                    MessageBox.Show("Descrizione > 300 " + itemdarec.Descrizione.Length);
                GestioneDB.CopiaProprieta<Model.Tassonomiabilanci, Libreria.Model.tassonomiabilanci>(itemdarec, Tassonomiabilanci);

                // Only new entities need Add; a fetched row is already tracked by this context, so
                // saving writes the copied values.
                if (itemdarec.Id == 0)
                {
                    BRIRAFEN.tassonomiabilanci.Add(Tassonomiabilanci);
                }
                bool Risultato = GestioneDB.Salvadati(BRIRAFEN);
                // The Id is read from the entity after saving, so a new model learns its key only
                // if the save succeeded; on failure it keeps Id 0.
                if (Risultato)
                    itemdarec.Id = Tassonomiabilanci.Id;
            }
        }
        /// <summary>
        /// Same insert-or-update steps as AggiornaTassonomia, applied to the yearly taxonomy row,
        /// with the length warning on TassonomiaXblr.
        /// </summary>
        internal void AggiornaTassonomiaEsercizi(Tassonomiabilanciesercizi itemdarec)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                Libreria.Model.tassonomiabilanciesercizi Tassonomiabilanciesercizi = null;
                if (itemdarec.Id == 0)
                {
                    Tassonomiabilanciesercizi = new Libreria.Model.tassonomiabilanciesercizi();
                }
                else
                {
                    Tassonomiabilanciesercizi = BRIRAFEN.tassonomiabilanciesercizi.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                }

                if (!String.IsNullOrEmpty(itemdarec.TassonomiaXblr) && itemdarec.TassonomiaXblr.Length > 300)
                    MessageBox.Show("TassonomiaXblr > 300 " + itemdarec.TassonomiaXblr.Length);
                GestioneDB.CopiaProprieta<Model.Tassonomiabilanciesercizi, Libreria.Model.tassonomiabilanciesercizi>(itemdarec, Tassonomiabilanciesercizi);

                if (itemdarec.Id == 0)
                {
                    BRIRAFEN.tassonomiabilanciesercizi.Add(Tassonomiabilanciesercizi);
                }
                bool Risultato = GestioneDB.Salvadati(BRIRAFEN);
                if (Risultato)
                    itemdarec.Id = Tassonomiabilanciesercizi.Id;
            }
        }
        /// <summary>
        /// Deletes the taxonomy row with the model's Id. If no row matches, nothing is removed, but
        /// Salvadati is still called.
        /// </summary>
        internal void CancellaTassonomia(Tassonomiabilanci itemdacanc)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                Libreria.Model.tassonomiabilanci Tassonomiabilanci = BRIRAFEN.tassonomiabilanci.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (Tassonomiabilanci is not null)
                    BRIRAFEN.tassonomiabilanci.Remove(Tassonomiabilanci);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        /// <summary>
        /// Same steps as CancellaTassonomia for the yearly taxonomy row.
        /// </summary>
        internal void CancellaTassonomiaAnno(Tassonomiabilanciesercizi itemdacanc)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                Libreria.Model.tassonomiabilanciesercizi Tassonomiabilanciesercizi = BRIRAFEN.tassonomiabilanciesercizi.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (Tassonomiabilanciesercizi is not null)
                    BRIRAFEN.tassonomiabilanciesercizi.Remove(Tassonomiabilanciesercizi);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        /// <summary>
        /// Insert-or-update for a tassonomiani row. The local name Tassonomiabilanci is reused
        /// here, but it holds a tassonomiani entity.
        /// </summary>
        internal void AggiornaTassonomiaNi(Tassonomiani itemdarec)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                tassonomiani Tassonomiabilanci=null;
                if (itemdarec.Id == 0)
                {
                    Tassonomiabilanci = new tassonomiani();
                }
                else
                {
                    Tassonomiabilanci = BRIRAFEN.tassonomiani.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                }
                if (!String.IsNullOrEmpty(itemdarec.TassonomiaXblr) && itemdarec.TassonomiaXblr.Length > 300)
                    MessageBox.Show("TassonomiaXblr > 300 " + itemdarec.TassonomiaXblr.Length);
                GestioneDB.CopiaProprieta<Model.Tassonomiani, Libreria.Model.tassonomiani>(itemdarec, Tassonomiabilanci);

                if (itemdarec.Id == 0)
                {
                    BRIRAFEN.tassonomiani.Add(Tassonomiabilanci);
                }
                bool Risultato = GestioneDB.Salvadati(BRIRAFEN);
                if (Risultato)
                    itemdarec.Id = Tassonomiabilanci.Id;
            }
        }
        /// <summary>
        /// Insert-or-update for a yearly tassonomiani row. Unlike the other save methods, it has no
        /// length warning.
        /// </summary>
        internal void AggiornaTassonomiaNiEsercizi(Tassonomianiesercizio itemdarec)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                tassonomianiesercizio Tassonomiabilanciesercizi = null;
                if (itemdarec.Id == 0)
                {
                    Tassonomiabilanciesercizi = new tassonomianiesercizio();
                }
                else
                {
                    Tassonomiabilanciesercizi = BRIRAFEN.tassonomianiesercizio.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                }


                GestioneDB.CopiaProprieta<Model.Tassonomianiesercizio, Libreria.Model.tassonomianiesercizio>(itemdarec, Tassonomiabilanciesercizi);
                // Set after CopiaProprieta, so swAggiorna is true on every save whatever value the
                // model carried.
                Tassonomiabilanciesercizi.swAggiorna = true;

                if (itemdarec.Id == 0)
                {
                    BRIRAFEN.tassonomianiesercizio.Add(Tassonomiabilanciesercizi);
                }
                bool Risultato = GestioneDB.Salvadati(BRIRAFEN);
                if (Risultato)
                    itemdarec.Id = Tassonomiabilanciesercizi.Id;
            }
        }
        /// <summary>
        /// Deletes the yearly tassonomiani row with the model's Id. If no row matches, Salvadati
        /// still runs.
        /// </summary>
        internal void CancellaTassonomiaNiAnno(Tassonomianiesercizio itemdacanc)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                tassonomianiesercizio Tassonomiabilanciesercizi = BRIRAFEN.tassonomianiesercizio.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (Tassonomiabilanciesercizi is not null)
                    BRIRAFEN.tassonomianiesercizio.Remove(Tassonomiabilanciesercizi);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        /// <summary>
        /// Insert-or-update for a yearly prospect row, following the same Id-0 rule and writing the
        /// Id back only after a successful save.
        /// </summary>
        internal void AggiornaProspettoNiAnno(Prospettiniesercizio itemdarec)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                prospettiniesercizio Tassonomiabilanciesercizi = null;
                if (itemdarec.Id == 0)
                {
                    Tassonomiabilanciesercizi = new prospettiniesercizio();
                }
                else
                {
                    Tassonomiabilanciesercizi = BRIRAFEN.prospettiniesercizio.Where(z => z.Id == itemdarec.Id).FirstOrDefault();
                }

                GestioneDB.CopiaProprieta<Prospettiniesercizio, Libreria.Model.prospettiniesercizio>(itemdarec, Tassonomiabilanciesercizi);

                if (itemdarec.Id == 0)
                {
                    BRIRAFEN.prospettiniesercizio.Add(Tassonomiabilanciesercizi);
                }
                bool Risultato = GestioneDB.Salvadati(BRIRAFEN);
                if (Risultato)
                    itemdarec.Id = Tassonomiabilanciesercizi.Id;
            }
        }

        /// <summary>
        /// Deletes the yearly prospect row with the model's Id. If no row matches, nothing is
        /// removed.
        /// </summary>
        internal void CancellaProspettoNiAnno(Prospettiniesercizio itemdacanc)
        {
            using (LibreriaFilesContext BRIRAFEN = new LibreriaFilesContext())
            {
                prospettiniesercizio Tassonomiabilanciesercizi = BRIRAFEN.prospettiniesercizio.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                if (Tassonomiabilanciesercizi is not null)
                    BRIRAFEN.prospettiniesercizio.Remove(Tassonomiabilanciesercizi);
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }


    }
}
