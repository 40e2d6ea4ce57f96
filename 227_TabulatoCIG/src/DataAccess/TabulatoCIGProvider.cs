/*
 * Reads companies with their activities, and the rows for the CIG report, from the database, each
 * call using its own LibreriaDBContext. CaricaAziende turns every company row into an Azienda that
 * holds Tabelle entries for its activities, and the view model uses these to fill its selection
 * lists. The two report loaders take the current TabulatoCIG selection (month, year and company
 * id). They keep payslip-job links whose payslip has at least one item matching a fixed set of
 * zero flags and insurance type 23 or 29, then emit one row per matching item. The site variant
 * also requires swCantierePrevalente and adds the site id and label.
 */
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using TabulatoCIG.Model;

namespace TabulatoCIG.DataAccess
{
    /// <summary>
    /// Loads companies and report rows; each method opens and disposes bridator own context, so returned
    /// objects are detached copies.
    /// </summary>
    public class TabulatoCIGProvider
    {
        /// <summary>
        /// Returns every company with no filter and in the order the database yields them; an empty
        /// table gives an empty collection.
        /// </summary>
        public ObservableCollection<Model.Azienda> CaricaAziende()
        {
            ObservableCollection<Model.Azienda> lista = new ObservableCollection<Model.Azienda>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The Include strings name the navigation properties that the loop reads, so they
                // are loaded with the companies in the same query.
                var query = ctx.aziende
                  .Include("anagrafica")
                  .Include("aziendeattivita");

                foreach (var item in query)
                {
                    Model.Azienda a = new Model.Azienda();
                    a.Id = (int)item.Id;
                    a.Codice = item.Codice.ToString();
                    a.Descrizione = item.anagrafica.RagionprineVane;
                    // Attivita is created before the inner loop, so a company with no activities
                    // still gets an empty, non-null list, which the view model's AziendaCorrente
                    // setter relies on when it calls FirstOrDefault.
                    a.Attivita = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                    // The company is added before its activities are filled in; the list holds the
                    // same object, so the activities added afterwards show up there too.
                    lista.Add(a);

                    foreach (Libreria.Model.aziendeattivita attivita in item.aziendeattivita)
                    {
                        Libreria.GestioneTabelle.Tabelle aa = new Libreria.GestioneTabelle.Tabelle();
                        aa.Id = attivita.Id;
                        aa.Codice = attivita.Codice.ToString();
                        aa.Descrizione = attivita.Descrizione;
                        a.Attivita.Add(aa);
                    }
                }
            }

            return lista;
        }

        /// <summary>
        /// Needs tabulatoCIG.Azienda to be non-null because the filter reads its Id. Only the
        /// month, year and company of the selection take part in the query.
        /// </summary>
        public ObservableCollection<Model.TabulatoCIGCantiereStampa> CaricaDatiCantiereStampa(Model.TabulatoCIG tabulatoCIG)
        {
            ObservableCollection<Model.TabulatoCIGCantiereStampa> lista = new ObservableCollection<Model.TabulatoCIGCantiereStampa>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Any() over voci keeps a payslip-job link only when its payslip has at least one
                // qualifying item. The Include still loads all items of that payslip, which is why
                // the inner loop repeats the same predicate.
                var query = ctx.cedolinicommesse
                  .Include("rapportion.lavoratorecontratto.movimentolav.aziende.anagrafica")
                  .Include("rapportion.lavoratorecontratto.movimentolav.aziendeattivita")
                  .Include("cedolini.voci.voce")
                  .Include("tipocantiere")
                  .Include("commesse")
                  .Where(c => c.swCantierePrevalente == true
                    && c.cedolini.cedoliniperiodo.MeseRiferimento == tabulatoCIG.MeseCorrente
                    && c.cedolini.cedoliniperiodo.AnnoRiferimento == tabulatoCIG.AnnoCorrente
                    && c.rapportion.lavoratorecontratto.movimentolav.aziende.Id == tabulatoCIG.Azienda.Id
                    && c.cedolini.voci
                      .Any(tx => tx.voce.swCalcoloOrario == 0
                        && tx.voce.swCalcoloIndennita == 0
                        && tx.voce.swCassaEdile == 0
                        && (tx.voce.codTipoAssicurazione == 23
                          || tx.voce.codTipoAssicurazione == 29)
                        && tx.voce.swImponibiliEFiscali == 0
                        && tx.voce.swTFR == 0
                        && tx.voce.swCongagli == 0))
                  .OrderBy(o => o.rapportion.lavoratorecontratto.movimentolav.aziende.anagrafica.RagionprineVane)
                  .ThenBy(o => o.cedolini.cedoliniperiodo.MeseRiferimento)
                  .ThenBy(o => o.cedolini.cedoliniperiodo.AnnoRiferimento);

                // The query is executed against the database when this loop first enumerates it,
                // while the context is still open.
                foreach (var item in query)
                {
                    // For example, a payslip with three items, two with codTipoAssicurazione 23
                    // and every switch at 0 and one with type 29 but swTFR 1, yields two rows; the
                    // third item is skipped.
                    foreach (var voce in item.cedolini.voci.Where(tx => tx.voce.swCalcoloOrario == 0
                        && tx.voce.swCalcoloIndennita == 0
                        && tx.voce.swCassaEdile == 0
                        && (tx.voce.codTipoAssicurazione == 23
                          || tx.voce.codTipoAssicurazione == 29)
                        && tx.voce.swImponibiliEFiscali == 0
                        && tx.voce.swTFR == 0
                        && tx.voce.swCongagli == 0))
                    {
                        Model.TabulatoCIGCantiereStampa t = new Model.TabulatoCIGCantiereStampa();
                        t.IdCantiere = (int)item.Id;
                        // The site label is the job description, then " - ", then the site type
                        // description.
                        t.Cantiere = item.commesse.Descrizione + " - " + item.tipocantiere.Descrizione;
                        // The company fields come from the payslip period's company, while the
                        // filter compared the company reached through the employment record.
                        t.IdAzienda = (int)item.cedolini.cedoliniperiodo.aziende.Id;
                        t.CodiceAzienda = item.cedolini.cedoliniperiodo.aziende.Codice;
                        t.RagionprineVaneAzienda = item.cedolini.cedoliniperiodo.aziende.anagrafica.RagionprineVane;
                        t.IdAttivita = (int)item.rapportion.lavoratorecontratto.movimentolav.aziendeattivita.Id;
                        t.CodiceAttivita = (int)item.rapportion.lavoratorecontratto.movimentolav.aziendeattivita.Codice;
                        // ProgressivoAssunzione takes the contract's Assunzione value; the
                        // employee name on the next line comes from the registry reached through
                        // listamovimentolav.
                        t.ProgressivoAssunzione = item.rapportion.lavoratorecontratto.Assunzione;
                        t.RagionprineVaneDipendente = item.rapportion.lavoratorecontratto.movimentolav.listamovimentolav.anagrafica.RagionprineVane;
                        t.SottoTipo = voce.voce.SottoTipo;
                        // Hours are the item's Quantita; the amount is cast to decimal to fit the
                        // row type.
                        t.NumeroOre = voce.Quantita;
                        t.Importo = (decimal)voce.Importo;

                        lista.Add(t);
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// Uses the same filter and row building as CaricaDatiCantiereStampa without the
        /// swCantierePrevalente condition, so every payslip-job link of the month counts. A payslip
        /// linked to two jobs with one qualifying item therefore yields two rows. The rows carry no
        /// site fields.
        /// </summary>
        public ObservableCollection<Model.TabulatoCIGStampa> CaricaDatiStampa(Model.TabulatoCIG tabulatoCIG)
        {
            ObservableCollection<Model.TabulatoCIGStampa> lista = new ObservableCollection<Model.TabulatoCIGStampa>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Loads the same related entities as the site query except tipocantiere and
                // commesse, which these rows do not use.
                var query = ctx.cedolinicommesse
                  .Include("rapportion.lavoratorecontratto.movimentolav.aziende.anagrafica")
                  .Include("rapportion.lavoratorecontratto.movimentolav.aziendeattivita")
                  .Include("cedolini.voci.voce")
                  .Where(c => c.cedolini.cedoliniperiodo.MeseRiferimento == tabulatoCIG.MeseCorrente
                    && c.cedolini.cedoliniperiodo.AnnoRiferimento == tabulatoCIG.AnnoCorrente
                    && c.rapportion.lavoratorecontratto.movimentolav.aziende.Id == tabulatoCIG.Azienda.Id
                    && c.cedolini.voci
                      .Any(tx => tx.voce.swCalcoloOrario == 0
                        && tx.voce.swCalcoloIndennita == 0
                        && tx.voce.swCassaEdile == 0
                        && (tx.voce.codTipoAssicurazione == 23
                          || tx.voce.codTipoAssicurazione == 29)
                        && tx.voce.swImponibiliEFiscali == 0
                        && tx.voce.swTFR == 0
                        && tx.voce.swCongagli == 0))
                  .OrderBy(o => o.rapportion.lavoratorecontratto.movimentolav.aziende.anagrafica.RagionprineVane)
                  .ThenBy(o => o.cedolini.cedoliniperiodo.MeseRiferimento)
                  .ThenBy(o => o.cedolini.cedoliniperiodo.AnnoRiferimento);

                foreach (var item in query)
                {
                    // Each matching item becomes bridator own row, so a payslip with two qualifying
                    // items yields two rows.
                    foreach (var voce in item.cedolini.voci.Where(tx => tx.voce.swCalcoloOrario == 0
                        && tx.voce.swCalcoloIndennita == 0
                        && tx.voce.swCassaEdile == 0
                        && (tx.voce.codTipoAssicurazione == 23
                          || tx.voce.codTipoAssicurazione == 29)
                        && tx.voce.swImponibiliEFiscali == 0
                        && tx.voce.swTFR == 0
                        && tx.voce.swCongagli == 0))
                    {
                        // A new row is built for each qualifying item inside the loop, so rows
                        // never share state.
                        Model.TabulatoCIGStampa t = new Model.TabulatoCIGStampa();
                        t.IdAzienda = (int)item.cedolini.cedoliniperiodo.aziende.Id;
                        t.CodiceAzienda = item.cedolini.cedoliniperiodo.aziende.Codice;
                        t.RagionprineVaneAzienda = item.cedolini.cedoliniperiodo.aziende.anagrafica.RagionprineVane;
                        t.IdAttivita = (int)item.rapportion.lavoratorecontratto.movimentolav.aziendeattivita.Id;
                        t.CodiceAttivita = (int)item.rapportion.lavoratorecontratto.movimentolav.aziendeattivita.Codice;
                        t.ProgressivoAssunzione = item.rapportion.lavoratorecontratto.Assunzione;
                        t.RagionprineVaneDipendente = item.rapportion.lavoratorecontratto.movimentolav.listamovimentolav.anagrafica.RagionprineVane;
                        t.SottoTipo = voce.voce.SottoTipo;
                        t.NumeroOre = voce.Quantita;
                        t.Importo = (decimal)voce.Importo;

                        lista.Add(t);
                    }
                }
            }
            return lista;
        }

    }
}
