/*
 * Builds the rows for a list of a company's employees who are in force at a given date. A single
 * deferred query joins employment records with personal records and with the job titles of each
 * record's variations, keeping records in force at inforzaalladata and, when an activity is given,
 * records with a variation in it. The rows are then reduced to one per person from that person's
 * earliest hiring. Town, birthplace and address-type codes become descriptions through the
 * RicercaComuneProvider lists and the DENOMURBAN table, and marital status is spelled out by sex.
 * The rows are finally sorted by name, hiring date or hiring number.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.Servizi.Azienda.Moduli.Anagrafica;
using Libreria.Servizi.Azienda.Moduli.RapportiLavoro;
using System;
using System.Data;
using System.Linq;
using System.Text;
using RapportiLavoro.Model;
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;
using Libreria.DataContext;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// A record counts as in force when it was hired on or before inforzaalladata and either
        /// has no dismissal date or was dismissed on or after it, so a dismissal falling exactly on
        /// inforzaalladata still keeps the record. Returns an empty collection when TipoOrdinamento
        /// is not "A", "D" or "P", because rows reach the result only inside the final sort switch.
        /// </summary>
        internal ObservableCollection<DatiPerElenco> GetDatiPerElenco(int idazienda, DateTime inforzadalladata, DateTime inforzaalladata, AziendaAttivita attivita, string TipoOrdinamento, bool swDecrescenteElenchi)
        {
            // Read once before the loop and matched by Id against each person's address type, not
            // against a town code.
            ObservableCollection<Tabelle> Comuni = GestoreTabelle.GetTabelle("DENOMURBAN");

            ObservableCollection<DatiPerElenco> mdatiprima = new ObservableCollection<DatiPerElenco>();

            // The context must stay open for the whole loop, since the query is deferred and is
            // run again for each person; every row is built before the context is disposed.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The inner join to qualifiche drops any variation whose qualification id has no
                // match, so a person whose variations all lack one ends up skipped below.
                var query = DNROC.rapportilavoro
                    .Join(DNROC.anagrafica,
                          rapportilavoro => rapportilavoro.IdAnagrafica,
                          anagrafica => anagrafica.Id,
                          (rapportilavoro, anagrafica) => new { rapportilavoro, anagrafica })
                    .Where(h => h.rapportilavoro.IdAzienda == idazienda &&
                                h.rapportilavoro.DataAssunzione <= inforzaalladata &&
                                (h.rapportilavoro.DataLicenziamento == null || h.rapportilavoro.DataLicenziamento >= inforzaalladata))
                    .Select(h => new
                    {
                        h.rapportilavoro.IdAnagrafica,
                        h.rapportilavoro.DataAssunzione,
                        h.rapportilavoro.ProgressivoAssunzione,
                        h.rapportilavoro.DataLicenziamento,
                        anagrafica = new
                        {
                            h.anagrafica.CodiceFiscale,
                            h.anagrafica.RagionprineVane,
                            h.anagrafica.DataNascita,
                            h.anagrafica.TipologiaIndirizzoLegale,
                            h.anagrafica.ComuneLegale,
                            h.anagrafica.IndirizzoLegale,
                            h.anagrafica.NumeroCivicoLegale,
                            h.anagrafica.LuogoNascita,
                            h.anagrafica.Sesso,
                            h.anagrafica.StatoCivile
                        },
                        rapportilavorovarianti = h.rapportilavoro.rapportilavorovarianti
                            .Join(DNROC.qualifiche,
                                  rapportilavorovarianti => rapportilavorovarianti.IdQualifica,
                                  qualifiche => qualifiche.Id,
                                  (rapportilavorovarianti, qualifiche) =>
                                    new
                                    {
                                        rapportilavorovarianti.Decorrenza,
                                        rapportilavorovarianti.IdAziendeAttivita,
                                        Qualifica = qualifiche.Descrizione,
                                    }
                            )
                    });

                // Keeps a record only if at least one of bridator variations belongs to the chosen
                // activity; the job title taken later can still come from a variation of another
                // activity.
                if (attivita != null)
                    query = query.Where(x => x.rapportilavorovarianti.FirstOrDefault(x => x.IdAziendeAttivita == attivita.Id) != null);

                // Running the query here lists each person once, even when several of their
                // records are in force.
                var listaidanagafiche = new ObservableCollection<int>(query.Select(x => x.IdAnagrafica).Distinct());

                foreach (var idanagrafica in listaidanagafiche)
                {
                    // When a person has several employment records matching the date, the earliest
                    // hiring is the one shown, so bridator hiring number and dates fill the row. Each
                    // id runs the query again against the database.
                    var item = query.Where(x => x.IdAnagrafica == idanagrafica).OrderBy(x => x.DataAssunzione).First();

                    // Only the earliest record is checked, so a later record of the same person
                    // that does have variations does not bring them back into the list.
                    if (item.rapportilavorovarianti == null || item.rapportilavorovarianti.Count() == 0)
                        continue;

                    var datiperelenco = new DatiPerElenco();
                    datiperelenco.ProgressivoAssunzione = item.ProgressivoAssunzione;
                    datiperelenco.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    datiperelenco.RagionprineVane = item.anagrafica.RagionprineVane;
                    datiperelenco.DataAssunzione = item.DataAssunzione;
                    datiperelenco.DataLicenziamento = item.DataLicenziamento;
                    datiperelenco.DataNascita = item.anagrafica.DataNascita;
                    if (!string.IsNullOrEmpty(item.anagrafica.ComuneLegale))
                    {
                        // Domicilio gets the town description found by the Belfiore code, and
                        // Domicilio1 gets the street line built below; both stay unset when no
                        // town code is stored.
                        datiperelenco.Domicilio = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Belfiore == item.anagrafica.ComuneLegale).Descrizione;
                        StringBuilder sb = new StringBuilder();
                        // The address-type prefix is added only when the type is set and found in
                        // the DENOMURBAN table; bridator trailing spaces are trimmed before one space
                        // is added.
                        if (!FunzioniNumeriche.IsNullOrZero(item.anagrafica.TipologiaIndirizzoLegale))
                        {
                            // A type id missing from the table leaves the prefix out instead of
                            // stopping the row.
                            var  _item = (Comuni.FirstOrDefault(x => x.Id == item.anagrafica.TipologiaIndirizzoLegale));
                            if (_item != null)
                                sb.Append(_item.Descrizione.TrimEnd() + " ");
                        }
                        // The street always gets a trailing space, so with a type described as
                        // "Via  ", street "Roma" and number "12" the line becomes "Via Roma 12",
                        // while without a number it ends in a space.
                        sb.Append(item.anagrafica.IndirizzoLegale +" ");
                        if (!string.IsNullOrEmpty(item.anagrafica.NumeroCivicoLegale))
                            sb.Append(item.anagrafica.NumeroCivicoLegale);
                        datiperelenco.Domicilio1 = sb.ToString();
                    }
                    // Birthplace uses its own list, ListaComuniNascita, matched by the same kind
                    // of Belfiore code.
                    if (!string.IsNullOrEmpty(item.anagrafica.LuogoNascita))
                        datiperelenco.LuogoNascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.Belfiore == item.anagrafica.LuogoNascita).Descrizione;
                    // The job title comes from the variation with the latest Decorrenza, whatever
                    // its activity; with two variations in different years the later one wins.
                    datiperelenco.Qualifica = item.rapportilavorovarianti.OrderByDescending(x => x.Decorrenza).First().Qualifica;
                    datiperelenco.Sesso = item.anagrafica.Sesso;
                    // Any code other than the five below leaves StatoCivile unset. For "N" only
                    // "F" gives the feminine form, while the other codes take the masculine ending
                    // only for "M", so "C" with Sesso "F" or with an empty Sesso becomes
                    // "Coniugata".
                    switch (item.anagrafica.StatoCivile)
                    {
                        case "N":
                            datiperelenco.StatoCivile = item.anagrafica.Sesso == "F" ? "Nubile" : "Celibe";
                            break;
                        case "S":
                            datiperelenco.StatoCivile = "Separat" + (item.anagrafica.Sesso == "M" ? "o" :  "a");
                            break;
                        case "V":
                            datiperelenco.StatoCivile = "Vedov"+ (item.anagrafica.Sesso == "M" ? "o" : "a");
                            break;
                        case "C":
                            datiperelenco.StatoCivile = "Coniugat" + (item.anagrafica.Sesso == "M" ? "o" : "a");
                            break;
                        case "D":
                            datiperelenco.StatoCivile = "Divorziat" + (item.anagrafica.Sesso == "M" ? "o" : "a"); 
                            break;
                    }
                    mdatiprima.Add(datiperelenco);
                }
            }

            // Stays empty unless a known sort code fills it below.
            ObservableCollection<DatiPerElenco> mdati = new ObservableCollection<DatiPerElenco>();

            // "A" sorts by RagionprineVane, "D" by hiring date and "P" by hiring number;
            // swDecrescenteElenchi only flips the direction of the chosen key.
            switch (TipoOrdinamento)
            {
                case "A":
                    if(swDecrescenteElenchi)
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderByDescending(x => x.RagionprineVane));
                    else
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderBy(x => x.RagionprineVane));
                    break;
                case "D":
                    if (swDecrescenteElenchi)
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderByDescending(x => x.DataAssunzione));
                    else
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderBy(x => x.DataAssunzione));
                    break;
                case "P":
                    if (swDecrescenteElenchi)
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderByDescending(x => x.ProgressivoAssunzione));
                    else
                        mdati = new ObservableCollection<DatiPerElenco>(mdatiprima.OrderBy(x => x.ProgressivoAssunzione));
                    break;
            }

            // The rows are plain objects already filled in, with no link to the database context,
            // which is disposed by this point.
            return mdati;
        }
    }
}
