/*
 * Reads and writes absence justifications and their lookup data, with each directly querying
 * method opening its own short-lived LibreriaDBContext and copying entity rows into model objects
 * through GestioneDB.CopiaProprieta. The two absence loaders resolve a date range from the filter
 * object, falling back to its month and year, and query one company's absences that overlap that
 * range; the code, employee and cost-centre filters are then applied in memory. Aggiorna saves an
 * absence and, when its presence code names a linked event type, creates one payslip event and
 * stores that event's Id on the absence. Cancella removes the absence and, when asked, that event.
 * CtrGiustificativoEsistente reports whether another absence of the same employment overlaps a
 * given one. The remaining loaders return presence codes, activities, active employees and cost
 * centres as ObservableCollections.
 */
using Controlli;
using GestioneAnagrafica.Model;
using GiustificativiAssenze.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace GiustificativiAssenze.DataAccess
{
    public class GiustificativiAssenzeProvider
    {
        internal ObservableCollection<Presenzecodici> CaricaCodiciPresenza()
        {
            ObservableCollection<Presenzecodici> listapresenze = new ObservableCollection<Presenzecodici>();
            Presenzecodici presenzecodici;
            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {
                foreach (presenzecodici presenzecodici1 in libreriaDBContext.presenzecodici)
                {
                    presenzecodici = new Presenzecodici();
                    // Each entity row is copied into a fresh model object, so the returned items
                    // are not tied to the disposed context.
                    GestioneDB.CopiaProprieta<presenzecodici, Presenzecodici>(presenzecodici1, presenzecodici);
                    listapresenze.Add(presenzecodici);
                }
            }
            //ORDINAMENTO
            ObservableCollection<Presenzecodici> lista = new ObservableCollection<Presenzecodici>(listapresenze.OrderBy(o => o.Descrizione));
            return lista;
        }

        public bool CtrGiustificativoEsistente(Giustificativiassenze Tgiustificativiassenze)
        {
            bool swesiste = false;

            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                // Two periods overlap when each starts on or before the other's end, with both
                // ends inclusive: an existing 10–15 and a new 15–20 share day 15 and match.
                // Excluding the same Id stops an edited absence from matching itself.
                var q = entities.giustificativiassenze
                    .Where(z => z.Id != Tgiustificativiassenze.Id &&
                                z.IdRapportiLavoro == Tgiustificativiassenze.IdRapportiLavoro &&
                                z.DataInizio <= Tgiustificativiassenze.DataFine &&
                                z.DataFine >= Tgiustificativiassenze.DataInizio);

                // The flag becomes true as soon as the query yields any row; no row leaves it
                // false.
                foreach (var item in q)
                    swesiste = true;

                return swesiste;
            }
        }

        /// <summary>
        /// Inserts the absence when no row has bridator Id, otherwise updates it, and may then create
        /// the linked payslip event. Returns false as soon as a save fails.
        /// </summary>
        public bool Aggiorna(Giustificativiassenze Tgiustificativiassenze)
        {
            bool swok;

            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                // Lookup by Id decides between insert and update. A new model whose Id has no
                // matching row gets a new entity added to the set.
                giustificativiassenze recitem = entities.giustificativiassenze.FirstOrDefault(z => z.Id == Tgiustificativiassenze.Id);
                if (recitem == null)
                {
                    //Nuovo
                    recitem = new giustificativiassenze();
                    entities.giustificativiassenze.Add(recitem);
                }

                GestioneDB.CopiaProprieta(Tgiustificativiassenze, recitem);
                recitem.DataUltimaModifica = DateTime.Now;
                // This first save assigns the Id to a new row. On failure nothing else runs and no
                // event is created.
                swok = GestioneDB.Salvadati(entities);
                if (!swok)
                    return false;

                // The generated Id is written back to the caller's object, so a later call with
                // the same object finds the row and updates it.
                Tgiustificativiassenze.Id = recitem.Id;

                //Mettiamo eventuale evento sul cedolino legato al giustificativo
                recitem.presenzecodici = entities.presenzecodici.FirstOrDefault(z => z.Id == recitem.IdPresenzeCodici);

                // An event is created only when the code has a TipoEventoCollegato and the absence
                // has no IdCedoliniEventi yet. An absence that is already linked keeps its
                // existing event untouched, even when its dates or hours change.
                if (recitem.presenzecodici != null && !string.IsNullOrEmpty(recitem.presenzecodici.TipoEventoCollegato) && !recitem.IdCedoliniEventi.HasValue)
                {
                    cedolinieventi evv = new cedolinieventi();
                    evv.IdRapportoLavoro = recitem.IdRapportiLavoro;
                    evv.DataInizio = recitem.DataInizio;
                    evv.DataFine = recitem.DataFine;
                    evv.Tipo = recitem.presenzecodici.TipoEventoCollegato;
                    // Each event type gets a fixed SottoTipo. Type "T" is stored as type "M" with
                    // SottoTipo "M", and any other type is left without a SottoTipo.
                    if (evv.Tipo == "M")
                        evv.SottoTipo = "N";
                    if (evv.Tipo == "I")
                        evv.SottoTipo = "M";
                    if (evv.Tipo == "C")
                        evv.SottoTipo = "O";
                    if (evv.Tipo == "T")
                    {
                        evv.Tipo = "M";
                        evv.SottoTipo = "M";
                    }

                    // Only when InfoGlobali.LicenzaUso equals "21" and the type is "H", a modal
                    // InputBox asks for a 16-character uppercase value. If the dialog is cancelled
                    // or returns null, the event is saved without CodiceFiscaleFamiliare.
                    if (InfoGlobali.LicenzaUso == "21" && evv.Tipo == "H")
                    {
                        InputBox mybox = new InputBox("Per questo evento è previsto l'inserimento del codice fiscale", TipoTexbox.StringaMaiuscola, 16);

                        bool? a = mybox.ShowDialog();
                        if (a == true && mybox.Valore != null)
                            evv.CodiceFiscaleFamiliare = (string)mybox.Valore;
                    }

                    // By default the event takes the absence's hours unchanged.
                    evv.OreIndennita = recitem.Ore;
                    if (recitem.presenzecodici.swInputOre)
                        evv.OreIndennita = recitem.Ore * ((int)(evv.DataFine.Value - evv.DataInizio).TotalDays + 1);

                    entities.cedolinieventi.Add(evv);
                    // The event must be saved before bridator Id can be read back and stored on the
                    // absence, so this takes two saves; if the first fails the absence stays saved
                    // without a link.
                    swok = GestioneDB.Salvadati(entities);
                    if (!swok)
                        return false;

                    recitem.IdCedoliniEventi = evv.Id;
                    // The result of this last save, which stores the link, becomes the method's
                    // result.
                    swok = GestioneDB.Salvadati(entities);

                }

                return swok;
            }
        }

        /// <summary>
        /// Deletes the absence and, only when asked, bridator linked payslip event in the same save. A
        /// missing record is not an error; the save still runs.
        /// </summary>
        public bool Cancella(Giustificativiassenze itemdacanc, bool swcancellaevento)
        {
            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                giustificativiassenze recit = entities.giustificativiassenze.FirstOrDefault(z => z.Id == itemdacanc.Id);

                if (recit != null)
                {
                    // The event is removed only when the caller asks and the absence's
                    // cedolinieventi navigation is non-null. Both removals then go through the
                    // single save below.
                    if (swcancellaevento && recit.cedolinieventi != null)
                        entities.Remove(recit.cedolinieventi);
                    entities.Remove(recit);
                }

                return GestioneDB.Salvadati(entities);
            }
        }

        /// <summary>
        /// Returns the absences shown in the list, filtered by company and period in the query and
        /// by presence code and employee in memory, then ordered by RagionprineVane and start date.
        /// </summary>
        internal ObservableCollection<Giustificativiassenze> CaricaGiustificativiAssenze(GestioneGiustificativiAssenze gga)
        {
            DateTime iniziomese = gga.DallaData;
            DateTime finemese = gga.AllaData;
            // When either bound is unset, both are replaced by the start and end of
            // gga.MeseCorrente/gga.AnnoCorrente, so a half-filled range is ignored entirely.
            if (iniziomese == DateTime.MinValue || finemese == DateTime.MinValue)
                InfoGlobali.DateMese(gga.MeseCorrente, gga.AnnoCorrente, out iniziomese, out finemese);
            ObservableCollection<Giustificativiassenze> listagiustificativi = new ObservableCollection<Giustificativiassenze>();

            bool swsel;
            Giustificativiassenze giust;
            //Eseguo all'interno 'sta funz cosi 'un dev'aprire 'tante connessioni
            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                // The Includes load the employment, its anagrafica, the code and the event with
                // its calculations in the same query. The row loop below reads all of them.
                foreach (var item in entities.giustificativiassenze
                    .Include("rapportilavoro")
                    .Include("rapportilavoro.anagrafica")
                    .Include("presenzecodici")
                    .Include("cedolinieventi")
                    .Include("cedolinieventi.cedolinieventicalcoli")
                    .Where(x => x.rapportilavoro.IdAzienda == gga.Azienda.Id && x.DataFine >= iniziomese && x.DataInizio <= finemese))
                {
                    swsel = true;
                    // A null filter or one whose Id is 0 means no filtering on that field.
                    if(gga.CodicePresenza != null && gga.CodicePresenza.Id != 0)
                    {
                        if (item.IdPresenzeCodici != gga.CodicePresenza.Id)
                            swsel = false;
                    }
                    if (gga.Dipendente != null && gga.Dipendente.Id != 0)
                    {
                        if (item.IdRapportiLavoro != gga.Dipendente.Id)
                            swsel = false;
                    }

                    if (swsel)
                    {
                        giust = new Giustificativiassenze();
                        GestioneDB.CopiaProprieta<giustificativiassenze, Giustificativiassenze>(item, giust);
                        giust.CodicePresenza = new Presenzecodici();
                        GestioneDB.CopiaProprieta<presenzecodici, Presenzecodici>(item.presenzecodici, giust.CodicePresenza);
                        giust.IdPresenzeCodici = item.IdPresenzeCodici;
                        giust.RagionprineVane = item.rapportilavoro.anagrafica.RagionprineVane;
                        // The day count is inclusive, so an absence that starts and ends on the
                        // same day counts as 1.
                        giust.Giorni = giust.DataFine.Subtract(giust.DataInizio).Days + 1;

                        // An absence whose linked event already has calculation rows is marked as
                        // not deletable. Otherwise swCancellabile keeps whatever value the model
                        // object starts with.
                        if (item.cedolinieventi != null && item.cedolinieventi.cedolinieventicalcoli.Count() != 0)
                            giust.swCancellabile = false;

                        if (item.cedolinieventi != null && !string.IsNullOrEmpty(item.cedolinieventi.CodiceFiscaleFamiliare))
                            giust.CodiceFiscalefamiliare104 = item.cedolinieventi.CodiceFiscaleFamiliare;

                        listagiustificativi.Add(giust);
                    }
                }
            }
            
            ObservableCollection<Giustificativiassenze> lista = new ObservableCollection<Giustificativiassenze>(listagiustificativi.OrderBy(z => z.RagionprineVane).ThenBy(z => z.DataInizio));
            return lista;
        }

        /// <summary>
        /// Returns the activities of one company, in database order.
        /// </summary>
        public ObservableCollection<Attivita> CaricaAttivita(Aziende azienda)
        {
            ObservableCollection<Attivita> listaattivita = new ObservableCollection<Attivita>();
            Attivita attivita;

            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                foreach (var item in entities.aziendeattivita.Where(x=>x.IdAziende == azienda.Id))
                {
                    attivita = new Attivita();
                    Libreria.GestioneDB.CopiaProprieta(item, attivita);
                    listaattivita.Add(attivita);
                }
            }
            return listaattivita;
        }

        /// <summary>
        /// Returns the employees with an active employment in the given range, sorted by name.
        /// </summary>
        internal ObservableCollection<Dipendenti> CaricaDipendenti(int idazienda, DateTime iniziomese, DateTime finemese)
        {
            ObservableCollection<Dipendenti> listadip = new ObservableCollection<Dipendenti>();
            Dipendenti dip;
            using (LibreriaDBContext libreriaDBContext = new LibreriaDBContext())
            {

                // An employment counts as active when hired by the end of the range and not
                // dismissed before bridator start; a null dismissal date means still employed.
                var q = libreriaDBContext.rapportilavoro.Where(x => x.IdAzienda == idazienda &&
                x.DataAssunzione <= finemese && (x.DataLicenziamento == null || x.DataLicenziamento >= iniziomese
                ));

                // The projection keeps only employments with at least one variant whose activity
                // has a null TipoPaghe and whose variant is open or ends after the range start.
                var nq = q.Select(x => new { x.Id, x.DataAssunzione, x.DataLicenziamento, Nome = x.anagrafica.RagionprineVane, x.ProgressivoAssunzione, Varianti = x.rapportilavorovarianti.Select(z => new { z.aziendeattivita.TipoPaghe, z.IdCentroCosto, z.DataFine }).Where(z => z.TipoPaghe == null && (z.DataFine == null || z.DataFine > iniziomese)) }).Where(x => x.Varianti.Count() > 0);
                // The query runs here. Ordering by Nome then happens in memory.
                var q2 = nq.ToList();

                var q3 = q2.OrderBy(z => z.Nome);
                foreach (var item in q3)
                {
                    dip = new Dipendenti();
                    GestioneDB.CopiaProprieta(item, dip);
                    // The Count filter above guarantees at least one variant, so FirstOrDefault
                    // returns an element here.
                    dip.IdCentroCosto = item.Varianti.FirstOrDefault().IdCentroCosto; //SE C'E PIù DI 1 PRENDIAMO IL PRIMO
                    listadip.Add(dip);
                }
            }
            return listadip;
        }

        /// <summary>
        /// Loads every cost centre through GestioneDB.CaricaDati and returns them ordered by
        /// Descrizione.
        /// </summary>
        public ObservableCollection<CentriCosto> CaricaCentriCosto()
        {
            ObservableCollection<CentriCosto> listaccosto = GestioneDB.CaricaDati<CentriCosto, centricosto>();
            ObservableCollection<CentriCosto> lista = new ObservableCollection<CentriCosto>(listaccosto.OrderBy(z => z.Descrizione));
            return lista;
        }

        /// <summary>
        /// Builds the print rows for the same period and company filter as the list, adding a
        /// multi-code filter, a cost-centre filter, range clipping and a ferie/rol classification.
        /// </summary>
        public ObservableCollection<GiustificativiAssenzeStampa> CaricaGiustificativiAssenzeStampa(GestioneGiustificativiAssenze gga)
        {

            DateTime iniziomese = gga.DallaData;
            DateTime finemese = gga.AllaData;
            if (iniziomese == DateTime.MinValue || finemese == DateTime.MinValue)
                InfoGlobali.DateMese(gga.MeseCorrente, gga.AnnoCorrente, out iniziomese, out finemese);

            ObservableCollection<GiustificativiAssenzeStampa> listagiustificativi = new ObservableCollection<GiustificativiAssenzeStampa>();
            GiustificativiAssenzeStampa record;
            bool swok;
            int? idcentrog;

            //Eseguo all'interno 'sta funz cosi 'un dev'aprire 'tante connessioni
            using (LibreriaDBContext entities = new LibreriaDBContext())
            {
                foreach (giustificativiassenze item in entities.giustificativiassenze
                    .Include("rapportilavoro")
                    .Include("rapportilavoro.rapportilavorovarianti")
                    .Include("rapportilavoro.anagrafica")
                    .Include("presenzecodici")
                    .Include("cedolinieventi")
                    .Include("cedolinieventi.cedolinieventicalcoli")
                    .Where(x => x.rapportilavoro.IdAzienda == gga.Azienda.Id && x.DataFine >= iniziomese && x.DataInizio <= finemese))
                {
                    swok = true;
                    if (gga.ListaIdCodiciPresenza.Count() > 0)
                    {
                        // For an int list, FirstOrDefault returns 0 when no element equals the
                        // code, so an unlisted code is excluded. An empty list applies no code
                        // filter.
                        if (gga.ListaIdCodiciPresenza.FirstOrDefault(z => z == item.IdPresenzeCodici) == 0)
                            swok = false;
                    }
  
                    if (gga.Dipendente != null && gga.Dipendente.Id != 0)
                    {
                        if (item.IdRapportiLavoro != gga.Dipendente.Id)
                            swok = false;
                    }

                    // This check runs for every row in the period, before the filters are applied.
                    // One employment without variants shows a message and makes the method return
                    // an empty list, even if that absence would have been filtered out.
                    if (item.rapportilavoro.rapportilavorovarianti.Count() == 0)
                    {
                        MessageBox.Show("Verificare il rapporto di lavoro del dipendente " + item.rapportilavoro.anagrafica.RagionprineVane + " " + item.rapportilavoro.ProgressivoAssunzione, InfoGlobali.TitoloMessaggio);
                        return new ObservableCollection<GiustificativiAssenzeStampa>();
                    }

                    // Because && binds tighter than ||, a variant qualifies when it ends on or
                    // after both gga.DallaData and gga.AllaData, or has no end date. The last
                    // qualifying variant supplies the cost centre.
                    idcentrog = item.rapportilavoro.rapportilavorovarianti.Where(z => z.DataFine >= gga.DallaData && z.DataFine >= gga.AllaData || z.DataFine == null).LastOrDefault().IdCentroCosto;
                    // With no cost centre chosen, rows are kept whatever centre was found.
                    if (gga.CentroCosto != null)
                    {
                        if (idcentrog != gga.CentroCosto.Id)
                            swok = false;
                    }

                    if (swok)
                    {
                        record = new GiustificativiAssenzeStampa();
                        record.IdDipendente = item.rapportilavoro.Id;
                        record.Dipendente = item.rapportilavoro.ProgressivoAssunzione + " " + item.rapportilavoro.anagrafica.RagionprineVane;
                        record.RagionprineVane = item.rapportilavoro.anagrafica.RagionprineVane;
                        record.ProgressivoAssunzione = item.rapportilavoro.ProgressivoAssunzione;
                        record.IdCentroCosto = idcentrog;
                        record.DataInizio = item.DataInizio;
                        record.DataFine = item.DataFine;
                        // The end is clipped to the range end so days outside the period are not
                        // counted; the start is not clipped, so an absence begun before the range
                        // keeps bridator earlier start.
                        if (record.DataFine > finemese)
                            record.DataFine = finemese;
                        record.IdPresenzeCodice = item.IdPresenzeCodici;
                        record.DescrizioneCodicePresenza = item.presenzecodici.Descrizione;
                        // Days are counted after clipping and inclusively. For a January range, an
                        // absence from 28 January to 3 February gives 4, and one from 29 December
                        // to 3 January gives 6.
                        record.Giorni = record.DataFine.Subtract(record.DataInizio).Days + 1;
                        // The type is "ferie" when the code description contains that word in any
                        // case. Every other code is labelled "rol".
                        record.Tipo = item.presenzecodici.Descrizione.ToLower().Contains("ferie") ? "ferie" : "rol";
                        listagiustificativi.Add(record);
                    }


                }
            }

            ObservableCollection<GiustificativiAssenzeStampa> lista;
            // swOrdineDipendenti picks ordering by name. Otherwise rows are ordered by
            // ProgressivoAssunzione, and in both cases ties are broken by start date.
            if (gga.swOrdineDipendenti)
                lista = new ObservableCollection<GiustificativiAssenzeStampa>(listagiustificativi.OrderBy(z => z.RagionprineVane).ThenBy(z=>z.DataInizio));
            else
                lista = new ObservableCollection<GiustificativiAssenzeStampa>(listagiustificativi.OrderBy(z => z.ProgressivoAssunzione).ThenBy(z=>z.DataInizio));

            return lista;
        }

    }
}
