/*
 * Loads lookup data into four observable collections when the provider is built, and reads or
 * writes the stored document for a booking component. Each load opens its own LibreriaDBContext,
 * reads entity rows and copies each one into a model object with GestioneDB.CopiaProprieta. The
 * collections are filled in one pass by CaricaDati, which runs in the constructor. The document
 * methods are separate from that load: each opens its own context, matches rows by
 * IdPrenotazioniComponenti and keeps nothing between calls.
 */
using Arrivi.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Holds a model copy of every tipologierisorse row, with Tipo replaced by the row's
        /// Descrizione.
        /// </summary>
        private ObservableCollection<Tipologierisorse> listatipologie = new ObservableCollection<Tipologierisorse>();
        /// <summary>
        /// Holds only the resources whose type row has the database Tipo "C".
        /// </summary>
        private ObservableCollection<Risorse> listacamere = new ObservableCollection<Risorse>();
        /// <summary>
        /// Holds one entry per articoli row with a non-null htlTipoServizio, each carrying its
        /// servizireparti rows.
        /// </summary>
        private ObservableCollection<Servizi> listaservizi = new ObservableCollection<Servizi>();
        private ObservableCollection<Reparti> listareparti = new ObservableCollection<Reparti>();
        public ArriviProvider()
        {
            // All four queries run synchronously here, so the lists are filled before the
            // constructor returns.
            CaricaDati();
        }

        /// <summary>
        /// Fills all four lists once, each from bridator own short-lived context. Clearing rather than
        /// replacing keeps the same collection instances if this runs again.
        /// </summary>
        private void CaricaDati()
        {

            listatipologie.Clear();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (tipologierisorse tipologierisorse in DNROC.tipologierisorse)
                {
                    Tipologierisorse temp = new Tipologierisorse();
                    GestioneDB.CopiaProprieta<tipologierisorse, Tipologierisorse>(tipologierisorse, temp);
                    // The switch has only a default branch, so every row gets Descrizione in Tipo.
                    // Because this assignment comes after the property copy, Descrizione takes
                    // precedence over whatever the copy put in Tipo.
                    switch (tipologierisorse.Tipo)
                    {
                        default:
                            temp.Tipo = tipologierisorse.Descrizione;
                            break;
                    }
                    listatipologie.Add(temp);
                }
            }

                //carico solo le camere
                listacamere.Clear();
                // The filter uses the database column Tipo, not listatipologie, whose Tipo already
                // holds descriptions and would no longer match "C".
                using (LibreriaDBContext DNROC = new LibreriaDBContext())
                {
                    // seleziono solo le tipologie = a camere dalla lista delle tipologie
                    var elencorisorse = DNROC.risorse.Join(DNROC.tipologierisorse, Trisorse => Trisorse.IdTipologieRisorse, TTipolris => TTipolris.Id, (Trisorse, TTipolris) => new { Trisorse, TTipolris })
                        .Where(h => h.TTipolris.Tipo == "C")
                        .Select(h => h.Trisorse)
                        .ToList();
                    foreach (risorse camere in elencorisorse)
                    {
                        Risorse temp = new Risorse();
                        GestioneDB.CopiaProprieta<risorse, Risorse>(camere, temp);
                        listacamere.Add(temp);
                    }
                }

                listareparti.Clear();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (reparti reparti in DNROC.reparti)
                {
                    Reparti temp = new Reparti();
                    GestioneDB.CopiaProprieta<reparti, Reparti>(reparti, temp);
                    listareparti.Add(temp);
                }
            }

            listaservizi.Clear();
            // The per-article servizireparti query sits inside the projection, and ToList runs it
            // before the context is disposed. For example, an article with htlTipoServizio set and
            // two matching servizireparti rows gives one Servizi with two Reparti; articles with a
            // null htlTipoServizio are skipped.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // carico TUTTI gli articoli con la proprietà htlTipoServizio
                IQueryable<articoli> elencoarticoli = DNROC.articoli.Where(TArticoli => TArticoli.htlTipoServizio != null);

                // dagli articoli carico tutti i servizireparti con IdServizio articoli.Id
                var servizi = elencoarticoli.Select(TArticoli => new
                {
                    articoli = TArticoli,
                    servizireparti = DNROC.servizireparti.Where(z => z.IdServizio == TArticoli.Id).ToList()
                }).ToList();

                // per ogni elemento della lista costruisco il servizio con i relativi reparti
                foreach (var servizio in servizi)
                {
                        Servizi temp = new Servizi();
                        GestioneDB.CopiaProprieta<articoli, Servizi>(servizio.articoli, temp);
                        // A new collection is always assigned, so a service with no departments
                        // ends up with an empty Reparti rather than a null one.
                        temp.Reparti = new ObservableCollection<Servizireparti>();
                        if (servizio.servizireparti != null)
                        {
                            foreach (servizireparti reparto in servizio.servizireparti)
                            {
                                Servizireparti rep = new Servizireparti();
                                GestioneDB.CopiaProprieta<servizireparti, Servizireparti>(reparto, rep);
                                temp.Reparti.Add(rep);
                            }
                        }
                        listaservizi.Add(temp);
                }
            }
        }
        /// <summary>
        /// Returns true when any prenotazionidocumenti row has this component id.
        /// </summary>
        internal bool EsisteDocumento(int idcomponente)
        {
            bool res = false;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prenotazionidocumenti doc = DNROC.prenotazionidocumenti.FirstOrDefault(x => x.IdPrenotazioniComponenti == idcomponente);
                if (doc != null)
                    res = true;
            }
            return res;
        }

        /// <summary>
        /// Works as an insert-or-update: the first matching row is reused, otherwise a new row is
        /// added. A second call with the same id therefore overwrites Documento instead of adding a
        /// duplicate row.
        /// </summary>
        internal void SalvaDocumento(int idcomponente, string pdf)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prenotazionidocumenti doc = DNROC.prenotazionidocumenti.FirstOrDefault(x => x.IdPrenotazioniComponenti == idcomponente);
                if (doc  == null)
                {
                    doc = new prenotazionidocumenti();
                    doc.IdPrenotazioniComponenti= idcomponente;
                    DNROC.prenotazionidocumenti.Add(doc);
                }
                // The pdf argument is stored as a string on both the insert and the update path.
                doc.Documento = pdf;
                GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
