/*
 * Loads the activities, VAT sections and VAT journal lines used to build the VAT registers, and
 * writes back print and protocol marks on the journal rows that the registers reference. Each
 * method opens its own LibreriaDBContext in a using block and disposes it before returning, so no
 * database state is shared between calls. Database rows are copied into model objects with
 * GestioneDB.CopiaProprieta and handed back as ObservableCollection lists. The updating methods
 * change tracked rows in a loop and call SaveChanges once at the end.
 */
using LibreriaContabilita.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using RegistriIva.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace RegistriIva.DataAccess
{
    /// <summary>
    /// Holds no fields, so an instance can be created wherever needed and its methods called in any
    /// order.
    /// </summary>
    public class RegistriIvaProvider
    {
        #region ---- costruttori e distruttori ------------------------------------------
        public RegistriIvaProvider()
        {
        }
        #endregion
        #region ---- metodi di caricamento ------------------------------------------
        /// <summary>
        /// Returns a placeholder "all activities" entry first, followed by one entry per accounting
        /// activity of the company in InfoGlobali.IdAziendaCorrente, each carrying its yearly data.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> ListaAttivita = new ObservableCollection<Aziendeattivita>();
            // The placeholder has only Descrizione set, so its Id keeps the default value of its
            // type.
            Aziendeattivita nuovaattivita = new Aziendeattivita();
            //Aggiungiamo il filtro per tutte le attività
            nuovaattivita.Descrizione = "Tutte le attività";
            ListaAttivita.Add(nuovaattivita);
            
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only activities of the current company whose no-accounting flag is false or null
                // are loaded. The yearly data are fetched inside the same projection, so each
                // activity arrives with bridator own years.
                var rawlist = DNROC.aziendeattivita
                .Where(attivita => attivita.IdAziende == InfoGlobali.IdAziendaCorrente && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false))
                .Select(attivita => new
                {
                    attivita.Id,
                    attivita.Codice,
                    attivita.Descrizione,
                    attivita.DataInizioAttivita,
                    attivita.DataFineAttivita,
                    attivita.Atecofin2007,
                    attivita.DescrizioneAttivita2007,
                    attivita.Atecofin2025,
                    attivita.DescrizioneAttivita2025,
                    attivita.IdSede,
                    atd = DNROC.aziendeattivitadatiannuali
                                 .Where(da => da.IdAttivita == attivita.Id)
                                 .ToList()
                })
                .ToList();

                foreach (var o in rawlist)
                {
                    // A fresh object per row is needed because the list stores references, and
                    // reusing one instance would make every entry the same object.
                    nuovaattivita = new Aziendeattivita();
                    nuovaattivita.Id = o.Id;
                    nuovaattivita.Codice = o.Codice;
                    nuovaattivita.Descrizione = o.Descrizione;
                    nuovaattivita.DataInizioAttivita = o.DataInizioAttivita;
                    nuovaattivita.DataFineAttivita = o.DataFineAttivita;
                    nuovaattivita.Atecofin2007 = o.Atecofin2007;
                    nuovaattivita.DescrizioneAttivita2007 = o.DescrizioneAttivita2007;
                    nuovaattivita.Atecofin2025 = o.Atecofin2025;
                    nuovaattivita.DescrizioneAttivita2025 = o.DescrizioneAttivita2025;
                    // Each activity gets its own collection of years; an activity with no yearly
                    // rows ends up with an empty collection.
                    nuovaattivita.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();
                    foreach (var datiAnnuali in o.atd)
                    {
                        // Yearly rows are copied into new model objects rather than added
                        // directly, so the returned list does not hold the entities loaded by the
                        // disposed context.
                        var da = new Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(datiAnnuali, da);
                        nuovaattivita.ListaEsercizi.Add(da);
                    }
                    ListaAttivita.Add(nuovaattivita);
                }

            }
            return ListaAttivita;
        }
        #endregion

        #region legge sezionali iva
        /// <summary>
        /// Reads every row of the sezionaliiva table with no filter on company or activity, and
        /// returns one model copy per row.
        /// </summary>
        internal ObservableCollection<Sezionaliiva> GetSezionaliIva()
        {

            ObservableCollection<Sezionaliiva> ListaSezionali = new ObservableCollection<Sezionaliiva>();
            Sezionaliiva nuovasezionale = new Sezionaliiva();
            using (LibreriaDBContext DFRIVA6 = new LibreriaDBContext())
            {
                foreach (sezionaliiva si in DFRIVA6.sezionaliiva)
                {
                    nuovasezionale = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(si, nuovasezionale);
                    ListaSezionali.Add(nuovasezionale);
                }
            }

            return ListaSezionali;
        }
        #endregion
        #region AggiornaPrimaNotaIva
        /// <summary>
        /// Sets swStampaBollato on the VAT journal row behind each register item: "A" sets it to
        /// true and "Z" sets it to false.
        /// </summary>
        internal void AggiornaPrimaNotaIva(string tipo, ObservableCollection<RegistriIva.Model.RegistriIva> ListaRegistriIva)
        {

            using (LibreriaDBContext DARIVA6 = new LibreriaDBContext())
            {
                foreach (RegistriIva.Model.RegistriIva item in ListaRegistriIva)
                {
                    // Items whose IdPrimaNotaIva is 0 have no journal row and are skipped.
                    if (item.IdPrimaNotaIva != 0)
                    {
                        // First throws if no row has that Id. The exception leaves before
                        // SaveChanges runs, so none of the changes made earlier in the loop are
                        // saved.
                        primanotaiva DatoTrovato = (from x in DARIVA6.primanotaiva
                                                    where x.Id == item.IdPrimaNotaIva
                                                    select x).First();
                        // Any code other than "A" or "Z" changes nothing, though SaveChanges is
                        // still called.
                        switch (tipo)
                        {
                            case "A":
                                DatoTrovato.swStampaBollato = true;
                                break;
                            case "Z":
                                DatoTrovato.swStampaBollato = false;
                                break;
                        }

                    }
                }

                //Finalmente salviamo il tutto
                DARIVA6.SaveChanges();
            }
        }

        /// <summary>
        /// Clears ProtocolloIncassiPagamenti on the journal row of each item with a nonzero
        /// IdPrimaNota, saving all rows together at the end.
        /// </summary>
        internal void AzzeraPrimaNotaIncassiPagamenti(ObservableCollection<RegistriIva.Model.RegistriIncassiPagamenti> ListaRegistriIva)
        {

            using (LibreriaDBContext DARIVA6 = new LibreriaDBContext())
            {
                foreach (RegistriIva.Model.RegistriIncassiPagamenti item in ListaRegistriIva)
                {
                    if (item.IdPrimaNota != 0)
                    {
                        primanota DatoTrovato = (from x in DARIVA6.primanota
                                                    where x.Id == item.IdPrimaNota
                                                    select x).First();
                        // A lookup for an Id that is not found throws from First, so nothing is
                        // saved in that case.
                        DatoTrovato.ProtocolloIncassiPagamenti = null;

                    }
                }

                //Finalmente salviamo il tutto
                DARIVA6.SaveChanges();
            }
        }



        #endregion
        #region GetListaEC = lista incassi e/o pagamenti
        /// <summary>
        /// Returns one ListaIva per VAT line whose journal entry matches the filters, ordered by
        /// registration date and then registration number.
        /// </summary>
        internal ObservableCollection<ListaIva> GetListaEC(DateTime datainizio, DateTime datafine, int idazienda, int idattivita, string tipoconto)
        {
            ObservableCollection<ListaIva> ListaEC = new ObservableCollection<ListaIva>();
            using (LibreriaDBContext DARIVA6 = new LibreriaDBContext())
            {

                // The join gives one result per VAT line, so a journal entry with three VAT lines
                // appears three times, each with its own CodiceIva, Imponibile and Imposta.
                var rawlist = DARIVA6.primanotaiva
                    .Join(
                        DARIVA6.primanota,
                        Tpni => Tpni.IdPrimaNota,
                        pn => pn.Id,
                        (Tpni, pn) => new { Tpni, pn }
                    )
                    .Where(h => h.pn.IdAzienda == idazienda)
                    .Where(h => idattivita == 0 || h.pn.IdAttivita == idattivita)
                    .Where(h => h.pn.DataCompetenza >= datainizio && h.pn.DataCompetenza <= datafine)
                    .Where(h => h.pn.TipoContropartita == tipoconto)
                    .Where(h => h.pn.Contropartita != null)
                    .Select(h => new
                    {
                        IdPriman = h.pn.Id,
                        h.pn.DataRegistrazione,
                        h.pn.DataDocumento,
                        h.pn.NumeroRegistrazione,
                        h.pn.Contropartita,
                        h.pn.TipoContropartita,
                        h.pn.IdCausaleContabile,
                        h.Tpni.CodiceIva,
                        h.Tpni.Imponibile,
                        h.Tpni.Imposta
                    })
                    .ToList();


                ListaIva giroIva = new ListaIva();

                foreach (var o in rawlist)
                {
                    giroIva = new ListaIva();
                    // The anonymous row names the journal Id IdPriman, and its values are copied
                    // into the ListaIva object.
                    GestioneDB.CopiaProprieta(o, giroIva);
                    ListaEC.Add(giroIva);
                }
            }
            // The sort runs in memory after the query. Entries with the same date are ordered by
            // NumeroRegistrazione, so, for example, numbers 12 and 7 on the same day come out as 7
            // and then 12.
            ObservableCollection<ListaIva> ListOrdered = new ObservableCollection<ListaIva>(ListaEC.OrderBy(o => o.DataRegistrazione).ThenBy(o => o.NumeroRegistrazione));

            return ListOrdered;
        }
        #endregion

    }

}
