/*
 * Builds the payroll-item selection structures and the accounting prospectus rows for a contract,
 * working on the LibreriaDBContext entities. Prospectus row definitions come from the "PROSPDIT"
 * table in two sources, which are merged and given numeric Ids taken from their codes. Three
 * methods keep the child selections of a contract aligned with the one being edited, each opening
 * its own context and saving as it goes: one adds a pay item everywhere, one removes it and closes
 * the numbering gap, and one creates the missing child selections for other parents.
 * CaricaRiordinoProspetti joins the prospectus rows with the pay items placed in a section, for
 * reordering.
 */
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {

       /// <summary>
       /// Returns the rows whose code starts with the section from both the GestoreTabelle cache
       /// and TabellaParametri, merged and sorted by code; Concat keeps both copies of a code found
       /// in both sources.
       /// </summary>
       internal ObservableCollection<Tabelle> LeggiRigheProspetto(string prospettoContabileSezione)
        {
      
            var dct = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle("PROSPDIT").Where(x => x.Codice.StartsWith(prospettoContabileSezione)));
            // Characters 3 to 5 of the code are the row number, e.g. "SA1012" gives Id 12; a code
            // shorter than six characters or with non-digits there throws.
            foreach (var z in dct) z.Id = Convert.ToInt16(z.Codice.Substring(3, 3));

            var dc = TabellaParametri.LetturaTabella<Tabelle>("PROSPDIT", new Tabelle());
            dc = new ObservableCollection<Tabelle>(dc.Where(x => x.Codice.StartsWith(prospettoContabileSezione)));
            foreach (var z in dc)  z.Id = Convert.ToInt16(z.Codice.Substring(3, 3));

            var dctfinal = new ObservableCollection<Tabelle>(dct.Concat(dc).OrderBy(z => z.Codice));
            return dctfinal;
        }

        internal void ApplicaTutteStrutture(Vocipagaselezioni selezioneCorrente, Vocipagaselezionivoci vsv)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Targets the other child selections (IdSelezione set) of the same contract and
                // Tipo that lack this pay item; Mese must match, and a null current Mese matches
                // only selections whose Mese is null.
                var toAdd = (from Tsel in db.vocipagaselezioni
                             where Tsel.Id != selezioneCorrente.Id &&
                              Tsel.IdContratto == selezioneCorrente.IdContratto &&
                              Tsel.IdSelezione != null &&
                              Tsel.Tipo == selezioneCorrente.Tipo &&
                              ((selezioneCorrente.Mese == null && Tsel.Mese == null) || (selezioneCorrente.Mese != null && Tsel.Mese == selezioneCorrente.Mese)) &&
                              (from p in Tsel.vocipagaselezionivoci where p.IdVoce == vsv.IdVoce select p).FirstOrDefault() == null
                             select new
                             {
                                 selezione = Tsel,
                                 ultimavoce = (from v in Tsel.vocipagaselezionivoci orderby v.Progressivo descending select v).FirstOrDefault()
                             }).ToList();
                foreach (var item in toAdd)
                {
                    var newvoce = new vocipagaselezionivoci();
                    // An empty selection starts numbering at 1; otherwise the new item takes the
                    // last Progressivo plus one, e.g. 4 gives 5.
                    newvoce.Progressivo = 1;
                    if (item.ultimavoce != null) newvoce.Progressivo = item.ultimavoce.Progressivo = (Int16)(item.ultimavoce.Progressivo + 1);
                    newvoce.IdVoce = vsv.IdVoce;
                    item.selezione.vocipagaselezionivoci.Add(newvoce);
                    // Saving inside the loop commits each selection on its own, so a failure
                    // leaves the earlier selections already changed.
                    db.SaveChanges();
                }
            }
        }

        internal void EliminaTutteStrutture(Vocipagaselezioni selezioneCorrente, Vocipagaselezionivoci vsv)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Same filter as ApplicaTutteStrutture but keeping only selections that do contain
                // the item, so First below always finds a match.
                var toAdd = (from Tsel in db.vocipagaselezioni
                             where Tsel.Id != selezioneCorrente.Id &&
                              Tsel.IdContratto == selezioneCorrente.IdContratto &&
                              Tsel.IdSelezione != null &&
                              Tsel.Tipo == selezioneCorrente.Tipo &&
                              ((selezioneCorrente.Mese == null && Tsel.Mese == null) || (selezioneCorrente.Mese != null && Tsel.Mese == selezioneCorrente.Mese)) &&
                              (from p in Tsel.vocipagaselezionivoci where p.IdVoce == vsv.IdVoce select p).FirstOrDefault() != null
                             select new
                             {
                                 selezione = Tsel,
                                 voci = from v in Tsel.vocipagaselezionivoci orderby v.Progressivo select v
                             }).ToList();
                foreach (var item in toAdd)
                {
                    var voce = (from x in item.voci where x.IdVoce == vsv.IdVoce select x).First();
                    var voceprogressivo = voce.Progressivo;
                    db.vocipagaselezionivoci.Remove(voce);
                    db.SaveChanges();
                    // Closes the gap left by the removal: with positions 1,2,3,4 and item 2
                    // removed, 3 becomes 2 and 4 becomes 3.
                    var voceprint = from x in item.voci where x.Progressivo > voce.Progressivo select x;
                    foreach (var itemvoceprint in voceprint)
                    {
                        itemvoceprint.Progressivo--;
                        db.SaveChanges();
                    }
                }
            }
        }

        internal void DuplicaStrutturaParziale(Vocipagaselezioni selezioneCorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Parents are selections with no IdSelezione in the same contract, excluding the
                // parent of the current selection.
                var tunicopadre = (from Tpadre in db.vocipagaselezioni
                                   where Tpadre.IdSelezione == null &&
                                    Tpadre.Id != selezioneCorrente.IdSelezione &&
                                    Tpadre.IdContratto == selezioneCorrente.IdContratto
                                   select Tpadre).ToList();
                // Children of any contract with the same Tipo and Mese; used only to tell which
                // parents already have such a child.
                var tutti = (from Tsel in db.vocipagaselezioni where Tsel.IdSelezione != null && Tsel.Tipo == selezioneCorrente.Tipo && ((selezioneCorrente.Mese == null && Tsel.Mese == null) || (selezioneCorrente.Mese != null && Tsel.Mese == selezioneCorrente.Mese))  select Tsel).ToList();

                foreach (var item in tunicopadre)
                {
                    var verifica = tutti.Where(x => x.IdSelezione == item.Id);

                    // A parent gets a new child only when it has none for this Tipo and Mese, so
                    // running this again adds nothing for parents already covered.
                    if (verifica == null || verifica.Count() == 0)
                    {
                        // The new child takes its contract and parent from the parent, and its
                        // description, Tipo and Mese from the current selection.
                        vocipagaselezioni toadd = new vocipagaselezioni();
                        toadd.IdContratto = item.IdContratto;
                        toadd.IdSelezione = item.Id;
                        toadd.Descrizione = selezioneCorrente.Descrizione;
                        toadd.Tipo = selezioneCorrente.Tipo;
                        toadd.Mese = selezioneCorrente.Mese;

                        db.vocipagaselezioni.Add(toadd);

                        foreach (var vsel in selezioneCorrente.ListaVoci)
                        {
                            vocipagaselezionivoci newvoce = new vocipagaselezionivoci();
                            newvoce.IdVoce = vsel.IdVoce;
                            // Each copied item keeps bridator source Progressivo, so the copy preserves
                            // the current group's ordering.
                            newvoce.Progressivo = vsel.Progressivo;
                            toadd.vocipagaselezionivoci.Add(newvoce);

                        }

                        // Adding the items to the new selection's collection lets SaveChanges
                        // insert the selection and its items together, one parent at a time.
                        db.SaveChanges();

                    }

                }
            }
        }

        internal ObservableCollection<RiordinoProspetti> CaricaRiordinoProspetti(string prospettoContabileSezione)
        {
            var prospetti = LeggiRigheProspetto(prospettoContabileSezione);
            var daelaborare = new ObservableCollection<RiordinoProspetti>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only manually entered items (TipoVoceAutomatica null) that have a row in the
                // requested section are loaded, with their contract included so its code can be
                // read.
                var lista = from x in db.vocipaga.Include("contratti")
                        where x.TipoVoceAutomatica == null &&
                        x.ProspettoContabileSezione == prospettoContabileSezione &&
                        x.ProspettoContabileRigo != null
                        select x;

                foreach (vocipaga item in lista)
                {
                    RiordinoProspetti dae = new RiordinoProspetti();
                    dae.Rigo = (int)item.ProspettoContabileRigo;
                    // Rebuilds the prospectus code: the section is padded to three characters with
                    // '0' and the row written in three digits, e.g. "SA1" and row 12 give
                    // "SA1012", "SA" and row 7 give "SA0007".
                    var cd = prospettoContabileSezione.PadRight(3, '0') + dae.Rigo.ToString("000");
                    var prospetto = (from x in prospetti where x.Codice == cd select x).FirstOrDefault();
                    // A row number with no matching prospectus entry leaves DescrizioneRigo unset
                    // instead of failing.
                    if (prospetto != null) dae.DescrizioneRigo = prospetto.Descrizione;
                    if (item.contratti != null) dae.CodiceContratto = item.contratti.Codice;
                    dae.CodiceVoce = item.Codice;
                    dae.DescrizioneVoce = item.Descrizione;
                    // The note is set only for section SA1, row 1, when
                    // PercentualeImponibilprineVane is neither null nor zero.
                    if ((!FunzioniNumeriche.IsNullOrZero(item.PercentualeImponibilprineVane) && item.ProspettoContabileSezione == "SA1" && (item.ProspettoContabileRigo ?? 0) == 1)) dae.Nota = "INUTILE";
                    // The pay item is copied into a separate Vocipaga so the returned rows do not
                    // hold entities of the disposed context.
                    dae.Voce = new Vocipaga();
                    GestioneDB.CopiaProprieta(item, dae.Voce);
                    daelaborare.Add(dae);
                }
            }

            // Final order is by row, then contract code, then item code.
            var daelaborarefinally = new ObservableCollection<RiordinoProspetti>(daelaborare.OrderBy(o => o.Rigo).ThenBy(o => o.CodiceContratto).ThenBy(o => o.CodiceVoce));
            return daelaborarefinally;
        }

    }
}
