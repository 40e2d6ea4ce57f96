/*
 * Reads and writes Intrastat data through two EF Core contexts: LibreriaDBContext for company
 * activities, studio links and Intrastat lines, and LibreriaFilesContext for reference tables such
 * as the nomenclature, CPA 2008 codes, countries and comuni. The class has no fields, and every
 * method creates and disposes its own context, so calls share no state and can run in any order.
 * Reads copy entity rows into model objects with GestioneDB.CopiaProprieta and return them in
 * ObservableCollections. AggiornaIntrastat copies a model back into a new or loaded entity. The
 * numeric SezioneDoganale and the six-digit UfficioDogana text are converted in both directions.
 */
using Intrastat.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using h = Intrastat.Model.Intrastat;

namespace Intrastat.DataAccess
{
    public class IntrastatProvider
    {
        /// <summary>
        /// Returns the activities of the company in InfoGlobali.IdAziendaCorrente. An activity is
        /// kept when swAttivitaNoContabile is null or false. Each activity comes with its annual
        /// data rows in ListaEsercizi.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            var resultList = new ObservableCollection<Aziendeattivita>();
            var item = new Aziendeattivita();

            using (var DNROC = new LibreriaDBContext())
            {
                var q = from attivita in DNROC.aziendeattivita
                        where (
                        attivita.IdAziende == InfoGlobali.IdAziendaCorrente &&
                        (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                        )
                        select new
                        {
                            attivita.Id
                            ,
                            attivita.Codice,
                            attivita.Descrizione,
                            attivita.DataInizioAttivita,
                            attivita.DataFineAttivita,
                            atd = (from da in DNROC.aziendeattivitadatiannuali
                                  where da.IdAttivita == attivita.Id
                                  select da).ToList()
                        };
                // ToList runs the query while the context is still open. The loop below then works
                // only on materialized rows.
                var result = q.ToList();
                foreach (var attivita in result)
                {
                    // A fresh instance is created on each pass, so every added item is a distinct
                    // object.
                    item = new Aziendeattivita();
                    item.Id = attivita.Id;
                    item.Codice = attivita.Codice;
                    item.Descrizione = attivita.Descrizione;
                    item.DataInizioAttivita = attivita.DataInizioAttivita;
                    item.DataFineAttivita = attivita.DataFineAttivita;
                    item.ListaEsercizi = new ObservableCollection<Model.Aziendeattivitadatiannuali>();
                    foreach (var ad in attivita.atd)
                    {
                        var resad = new Model.Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(ad, resad);
                        item.ListaEsercizi.Add(resad);
                    }
                    resultList.Add(item);
                }
            }
            return resultList;
        }

        /// <summary>
        /// Copies every nomenclature row of every year into a model. The rows are sorted by Id in
        /// memory after the context is closed.
        /// </summary>
        public ObservableCollection<Nomenclaturaintra> GetNomenclatura()
        {
            var lista = new ObservableCollection<Nomenclaturaintra>();
            lista.Clear();
            var item = new Nomenclaturaintra();
            using (var DNROC = new LibreriaFilesContext())
            {
                var q = from Tnom in DNROC.nomenclaturaintra select Tnom;
                foreach (var nomen in q)
                {
                    {
                        item = new Nomenclaturaintra();
                        GestioneDB.CopiaProprieta(nomen, item);
                        lista.Add(item);
                    }
                }
            }
            ObservableCollection<Nomenclaturaintra> olista = new ObservableCollection<Nomenclaturaintra>(lista.OrderBy(o => o.Id));
            return olista;
        }

        /// <summary>
        /// This works like GetNomenclatura, but on the cpa2008 table.
        /// </summary>
        public ObservableCollection<Cpa2008> GetCpa2008()
        {
            var lista = new ObservableCollection<Cpa2008>();
            lista.Clear();
            var item = new Cpa2008();
            using (var DNROC = new LibreriaFilesContext())
            {
                var q = from Tcpa2008 in DNROC.cpa2008 select Tcpa2008;
                foreach (var cpa in q)
                {
                    {
                        item = new Cpa2008();
                        GestioneDB.CopiaProprieta(cpa, item);
                        lista.Add(item);
                    }
                }
            }
            ObservableCollection<Cpa2008> olista = new ObservableCollection<Cpa2008>(lista.OrderBy(o => o.Id));
            return olista;
        }

        /// <summary>
        /// Returns the countries for the latest Anno that does not exceed the requested year. For
        /// example, if the stored years are 2020, 2022 and 2024, a request for 2023 selects 2022.
        /// Each country also gets the VAT number length from comuni.
        /// </summary>
        internal ObservableCollection<Model.Comuni> GetStati(int anno)
        {
            var lista = new ObservableCollection<Model.Comuni>();
            lista.Clear();
            int annoc = 0;
            using (var DNROC = new LibreriaFilesContext())
            {
                var q0 = from Tcomuni in DNROC.nazioniintra select Tcomuni;
                foreach (var nazioni in q0)
                {
                    var nazione = new Model.Comuni();
                    GestioneDB.CopiaProprieta(nazioni, nazione);
                    lista.Add(nazione);
                }
                // First throws InvalidOperationException when no row has Anno less than or equal
                // to anno, so a year earlier than all stored data fails here.
                var q = from Tcomuni in DNROC.nazioniintra where (Tcomuni.Anno <= anno) select Tcomuni.Anno;
                annoc = q.Distinct().OrderByDescending(x => x).First();
            }
            Libreria.Model.comuni tcomuni;
            using (var DNROC = new LibreriaFilesContext())
            {
                // The lookup runs over the rows of every year, before the year filter below. Any
                // country other than "ZIRN" needs a comuni row with the same CodiceCatastale, or
                // First throws.
                foreach (var comune in lista)
                {
                    if (comune.CodiceCatastale == "ZIRN")
                        comune.LunghezzaPartitaIva = 12;
                    else
                    {
                        tcomuni = DNROC.comuni.First(x => x.CodiceCatastale == comune.CodiceCatastale);
                        comune.LunghezzaPartitaIva = tcomuni.LunghezzaPartitaIva;
                    }
                }
            }
            // The year filter and the sort by Descrizione are applied only here, after every row
            // has been enriched.
            ObservableCollection<Model.Comuni> olista = new ObservableCollection<Comuni>(lista.Where(a => a.Anno == annoc).OrderBy(o => o.Descrizione));
            return olista;
        }

        /// <summary>
        /// Finds the professional linked to idanagrafica and then that professional's studio. First
        /// throws if no professional matches. If the studio is missing, an empty Studio is
        /// returned.
        /// </summary>
        internal Model.Studio GetStudio(int? idanagrafica)
        {
            var studio = new Model.Studio();
            Libreria.Model.studio tstudio;
            using (var DNROC = new LibreriaDBContext())
            {
                var prof = DNROC.studioprofessionisti.First(x => x.IdAnagrafica == idanagrafica);
                tstudio = DNROC.studio.FirstOrDefault(x => x.Id == prof.IdStudio);
                if (tstudio != null)
                    GestioneDB.CopiaProprieta(tstudio, studio);
            }
            return studio;
        }

        /// <summary>
        /// Removes every nomenclature row of the given year and commits them all with one
        /// SaveChanges call.
        /// </summary>
        internal void CancellaNomenclature(int EsercizioNomenclatura)
        {
            using (var DNROC = new LibreriaFilesContext())
            {
                foreach (var n in DNROC.nomenclaturaintra.Where(x => x.Anno == EsercizioNomenclatura))
                {
                    DNROC.nomenclaturaintra.Remove(n);
                }
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Only Anno, CodiceNomenclatura, Descrizione and UnitaSupplementare are copied into the
        /// new entity before it is saved.
        /// </summary>
        internal void AggiungiNomenclatura(Model.Nomenclaturaintra nomenclatura)
        {
            using (var DNROC = new LibreriaFilesContext())
            {
                var nome = new nomenclaturaintra();
                nome.Anno = nomenclatura.Anno;
                nome.CodiceNomenclatura = nomenclatura.CodiceNomenclatura;
                nome.Descrizione = nomenclatura.Descrizione;
                nome.UnitaSupplementare = nomenclatura.UnitaSupplementare;
                DNROC.nomenclaturaintra.Add(nome);
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// The database query filters only on activity and year. Month, model and operation are
        /// checked in memory for each row.
        /// </summary>
        internal ObservableCollection<Model.Intrastat> GetIntrastat(int idattivita, int anno, int mese, string modello, string operazione)
        {
            var listaIntrastata = new ObservableCollection<Model.Intrastat>();
            using (var DNROC = new LibreriaDBContext())
            {
                var q = from Tintra in DNROC.intrastat.Where(Tintra => Tintra.IdAttivita == idattivita).Where(Tintra => Tintra.Esercizio == anno)
                        select new { intra = Tintra };
                foreach(var intrastato in q)
                {
                    var intra = new Model.Intrastat();
                    // The flag starts true, and any filter that does not match clears it. Zero for
                    // mese, null or empty for modello, and "T" for operazione each mean no filter.
                    // For example, mese=3, modello="" and operazione="T" keep every March line of
                    // the activity and year.
                    var murlo = true;
                    if (mese != 0)
                        if(!(intrastato.intra.Mese==mese))
                            murlo= false;
                    if (!string.IsNullOrEmpty(modello))
                        if((intrastato.intra.TipoModello != modello))
                            murlo= false;
                    if(operazione!="T")
                        if((intrastato.intra.TipoOperazione != operazione))
                            murlo= false;
                    if(murlo)
                    {
                        GestioneDB.CopiaProprieta(intrastato.intra, intra);
                        // SezioneDoganale is held as a number, and UfficioDogana is bridator six-digit
                        // form with leading zeros, e.g. 12345 becomes "012345". Null or zero
                        // leaves UfficioDogana untouched.
                        if (FunzioniNumeriche.IsNullOrZero(intra.SezioneDoganale) == false)
                            intra.UfficioDogana = intra.SezioneDoganale.Value.ToString("000000");

                        listaIntrastata.Add(intra);
                    }
                }
            }
            return listaIntrastata;
        }

        /// <summary>
        /// Returns every line of one prima nota with no further filtering. It applies the same
        /// SezioneDoganale to UfficioDogana formatting as the filtered overload.
        /// </summary>
        internal ObservableCollection<Model.Intrastat> GetIntrastat(int idPrimanota)
        {
            var listaIntrastata = new ObservableCollection<Model.Intrastat>();
            var intra = new Model.Intrastat();
            using (var DNROC = new LibreriaDBContext())
            {
                var q = from Tintra in DNROC.intrastat.Where(Tintra => Tintra.IdPrimaNota == idPrimanota)
                        select new { intra = Tintra };
                foreach (var intrastato in q)
                {
                    intra = new Model.Intrastat();
                    GestioneDB.CopiaProprieta(intrastato.intra, intra);
                    if (FunzioniNumeriche.IsNullOrZero(intra.SezioneDoganale) == false)
                        intra.UfficioDogana = intra.SezioneDoganale.Value.ToString("000000");
                    listaIntrastata.Add(intra);
                }
            }
            return listaIntrastata;
        }

        /// <summary>
        /// Lines of one month for every company, counted by company, model and operation type.
        /// </summary>
        internal ObservableCollection<IntrastatElenco> IntraElenco(int anno, int mese)
        {
            var lista = new ObservableCollection<IntrastatElenco>();
            using (var DNROC = new LibreriaDBContext())
            {
                // The inner joins drop any line whose activity, company or anagrafica row is
                // missing. The group key includes the company Id, so two companies with the same
                // Codice stay separate.
                var q = from Tintra in DNROC.intrastat
                        join Tattivita in DNROC.aziendeattivita on Tintra.IdAttivita equals Tattivita.Id
                        join Taziende in DNROC.aziende on Tattivita.IdAziende equals Taziende.Id
                        join Tanagrafica in DNROC.anagrafica on Taziende.IdAnagrafica equals Tanagrafica.Id
                        where Tintra.Esercizio == anno && Tintra.Mese == mese
                        group Tintra by new { Taziende.Id, Taziende.Codice, Tanagrafica.RagionprineVane, Tintra.TipoModello, Tintra.TipoOperazione } into g
                        select new { g.Key, NumeroRighi = g.Count() };
                // Sorting happens in memory after ToList, first by company code, then by model,
                // then by operation type.
                foreach (var riga in q.ToList().OrderBy(x => x.Key.Codice).ThenBy(x => x.Key.TipoModello).ThenBy(x => x.Key.TipoOperazione))
                    lista.Add(new IntrastatElenco { IdAzienda = riga.Key.Id, Codice = riga.Key.Codice, RagionprineVane = riga.Key.RagionprineVane, Modello = riga.Key.TipoModello, TipoOperazione = riga.Key.TipoOperazione, NumeroRighi = riga.NumeroRighi });
            }
            return lista;
        }

        /// <summary>
        /// Returns the next progressive number for an activity, year, month and model. It takes the
        /// highest stored Progressivo and adds one, so stored values 1, 2 and 5 give 6. With no
        /// matching line it returns 1.
        /// </summary>
        internal int? LeggiProgressivo(int idattivita, int esercizio, int mese, string tipmodello)
        {
            int? progressivo = 0;
            intrastat intra;
            using (var DNROC = new LibreriaDBContext())
            {
                intra = new intrastat();
                intra = DNROC.intrastat
                            .Where(x => x.IdAttivita == idattivita && x.Esercizio == esercizio && x.Mese == mese && x.TipoModello == tipmodello)
                            .OrderByDescending(a => a.Progressivo).FirstOrDefault();
                if (intra != null)
                    progressivo = intra.Progressivo;
            }
            progressivo = FunzioniNumeriche.AggiungiValore(progressivo, 1);
            return progressivo;
        }
        /// <summary>
        /// Inserts the line when recitem.Id is 0 and otherwise updates the stored row. First throws
        /// if that Id is not in the database.
        /// </summary>
        internal void AggiornaIntrastat(h recitem)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                intrastat intra = null;
                if (recitem.Id == 0)
                    intra = new intrastat();
                else
                    intra = DNROC.intrastat.First(x => x.Id == recitem.Id);
                // The six-digit text goes back to a number, so "012345" becomes 12345. Text that
                // is not numeric makes Convert.ToInt32 throw a FormatException. Note that recitem
                // itself is modified here.
                if (string.IsNullOrEmpty(recitem.UfficioDogana) == false)
                    recitem.SezioneDoganale = Convert.ToInt32(recitem.UfficioDogana);
                else
                    recitem.SezioneDoganale = null;
                GestioneDB.CopiaProprieta(recitem, intra);
                // An entity still carrying Id 0 after the copy is new and must be attached with
                // Add before saving.
                if (intra.Id == 0)
                    DNROC.intrastat.Add(intra);
                var cancella = GestioneDB.Salvadati(DNROC);
                // When Salvadati returns false, recitem.Id is not written back. A new line then
                // keeps Id 0 in the caller's model.
                if (cancella == true)
                {
                    // If the entity still has Id 0 after the save, it is removed and added again,
                    // with a SaveChanges call after each step.
                    if (intra.Id == 0)
                    {
                        DNROC.intrastat.Remove(intra);
                        DNROC.SaveChanges();
                        DNROC.intrastat.Add(intra);
                        DNROC.SaveChanges();
                    }
                    recitem.Id = intra.Id;  //assegna l'eventuale id nuovo
                }
            }
        }

        /// <summary>
        /// Loads the entity with the model's Id, marks it for removal and commits through
        /// GestioneDB.Salvadati.
        /// </summary>
        internal void CancellaIntrastata(h IntrastatCorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var intra = DNROC.intrastat.FirstOrDefault(z => z.Id == IntrastatCorrente.Id);
                DNROC.intrastat.Remove(intra);
                bool cancella = GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
