/*
 * Reads employees and their work relationships for one company from the shared library database
 * and turns them into bindable collections. GetDipendenti supplies the list an employee is picked
 * from. GetRapporti then loads that employee's relationships in state "F" with the figures of one
 * year. Both filter on the same company id and state, so with the same company an employee listed
 * by the first call has at least one relationship in the second. Nothing is kept between calls.
 */
using System.Windows;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;
using AnticipazioneTFRLorda.Model;
using Libreria.Codice;
using Libreria.GestioneTabelle;

namespace AnticipazioneTFRLorda.DataAccess
{
    /// <summary>
    /// Each method opens and disposes bridator own database context, so returned objects are detached
    /// and later edits to them are not tracked.
    /// </summary>
    public class AnticipazioneTFRLordaProvider
    {
        /// <summary>
        /// Returns one Tabelle per employee with at least one relationship in state "F" at the
        /// company. Its Id is the anagrafica Id and its Descrizione is RagionprineVane. The result
        /// is empty when nothing matches.
        /// </summary>
        internal ObservableCollection<Tabelle> GetDipendenti(int idazienda)
        {
            ObservableCollection<Tabelle> dipendenti = new ObservableCollection<Tabelle>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                var query = context.rapportilavoro.Join(context.anagrafica, (rapporti) => rapporti.IdAnagrafica, (dipendenti) => dipendenti.Id, (rapporti, dipendenti) => new { rapporti, dipendenti })
                    .Where(x=> x.rapporti.IdAzienda == idazienda && x.rapporti.Stato == "F").OrderBy(x=>x.dipendenti.RagionprineVane).
                    Select(a => new { id = a.dipendenti.Id, descrizione = a.dipendenti.RagionprineVane});
                // Distinct collapses an employee with several such relationships: two
                // relationships give two joined rows but only one id/description pair.
                foreach (var matr in query.Distinct())
                {
                    dipendenti.Add(new Tabelle() { Id = matr.id, Descrizione = matr.descrizione});
                }
            }
            // Distinct comes after OrderBy in the database query, and SQL DISTINCT promises no row
            // order, so the list is sorted again in memory by Descrizione.
            ObservableCollection<Tabelle> dipendentifinale = new ObservableCollection<Tabelle>(dipendenti.OrderBy(x => x.Descrizione));
            return dipendentifinale;
        }
        /// <summary>
        /// Loads the relationships in state "F" for one employee of one company, each filled with
        /// bridator yearly figures for annoerogazione. An empty collection means there is no such
        /// relationship.
        /// </summary>
        internal ObservableCollection<RapportoLavoro> GetRapporti(int idazienda, int iddipendente, int annoerogazione)
        {
            ObservableCollection<RapportoLavoro> rapporti = new ObservableCollection<RapportoLavoro>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each relationship comes with at most one yearly row: the first whose Anno equals
                // annoerogazione, or null when that year has none.
                var query = context.rapportilavoro.Where(rapportilavoro=>rapportilavoro.IdAzienda == idazienda && rapportilavoro.IdAnagrafica == iddipendente && rapportilavoro.Stato== "F").
                        Select(rapportilavoro=>new
                        {
                            rapportilavoro,
                            rapportilavorodatiannuali = rapportilavoro.rapportilavorodatiannuali.Where(rapportilavorodatiannuali=>rapportilavorodatiannuali.Anno == annoerogazione).FirstOrDefault(),
                        });

                foreach (var item in query)
                {
                    // The lookup by Id means a relationship is added only once, even if the query
                    // yields it more than once.
                    RapportoLavoro rapporto = rapporti.FirstOrDefault(z => z.Id == item.rapportilavoro.Id);                       
                    if (rapporto == null)
                    {
                        rapporto = new RapportoLavoro();
                        rapporto.Id = item.rapportilavoro.Id;
                        rapporto.DataAssunzione = item.rapportilavoro.DataAssunzione;
                        // In this custom format, day and month are zero-padded to two digits and
                        // the year has four digits. The "/" is replaced by the current culture's
                        // date separator.
                        rapporto.DataAssunzioneStringa = item.rapportilavoro.DataAssunzione.ToString("dd/MM/yyyy");
                        rapporto.DataAnzianita = item.rapportilavoro.DataAnzianita;
                        rapporto.MesiAnzianita2000TempoPieno = item.rapportilavoro.MesiAnzianita2000TempoPieno;
                        rapporto.MesiAnzianita2000TempoParziale = item.rapportilavoro.MesiAnzianita2000TempoParziale;
                        rapporto.MesiAnzianita2000TempoParzialeUtili = item.rapportilavoro.MesiAnzianita2000TempoParzialeUtili;
                        rapporti.Add(rapporto);
                    }
                    // Without a yearly row the year-dependent properties stay null rather than
                    // zero. The relationship still appears, but with empty 2001 months and empty
                    // TFR amounts.
                    if (item.rapportilavorodatiannuali != null)
                    {
                        rapporto.MesiAnzianita2001TempoPieno = item.rapportilavorodatiannuali.MesiAnzianita2001TempoPieno;
                        rapporto.MesiAnzianita2001TempoParziale = item.rapportilavorodatiannuali.MesiAnzianita2001TempoParziale;
                        rapporto.AnticipiTfr = item.rapportilavorodatiannuali.AnticipiTfr;
                        rapporto.AccontiTfr = item.rapportilavorodatiannuali.AccontiTfr;
                        rapporto.AccantonamentoAzienda = item.rapportilavorodatiannuali.AccantonamentoAzienda;
                        rapporto.AccantonamentoFondi = item.rapportilavorodatiannuali.AccantonamentoFondi;
                        rapporto.RivalutazioniNetteAssoggettate = item.rapportilavorodatiannuali.RivalutazioniNetteAssoggettate;
                        rapporto.RitenuteAccontiTfr = item.rapportilavorodatiannuali.RitenuteAccontiTfr;
                        rapporto.RitenuteAnticipiTfr = item.rapportilavorodatiannuali.RitenuteAnticipiTfr;
                    }
                }
            }
            return rapporti;
        }
    }
}
