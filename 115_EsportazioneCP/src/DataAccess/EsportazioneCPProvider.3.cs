using System;
using System.Collections.ObjectModel;
using System.Linq;

using Microsoft.EntityFrameworkCore;

using EsportazioneCP.Model;
using Libreria.Model;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        private string ValoreSubQualifica(qualifiche qualifica, rapportilavorovarianti variante)
        {
            string risultato = string.Empty;
            if (qualifica != null)
            {
                // Any nonzero part-time hours give "P" whatever the grade. Only full-time
                // contracts, with null or zero hours, are mapped by grade.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(variante.OrePartTime))
                {
                    // Most grades map to themselves, but "5" becomes "4" and "W" becomes "A".
                    // Grades not listed here return an empty string.
                    if (qualifica.QualificaAssicurativa == "1")
                        risultato = "1";
                    else
                        if (qualifica.QualificaAssicurativa == "2")
                            risultato = "2";
                        else
                            if (qualifica.QualificaAssicurativa == "3")
                            risultato = "3";
                        else
                            if (qualifica.QualificaAssicurativa == "5")
                            risultato = "4";
                        else
                            if (qualifica.QualificaAssicurativa == "Q")
                                risultato = "Q";
                            else
                                if (qualifica.QualificaAssicurativa == "6")
                                risultato = "6";
                            else
                                if (qualifica.QualificaAssicurativa == "7")
                                risultato = "7";
                            else
                                    if (qualifica.QualificaAssicurativa == "8")
                                    risultato = "8";
                                    else
                                        if (qualifica.QualificaAssicurativa == "W")
                                        risultato = "A";
                                    else
                                        if (qualifica.QualificaAssicurativa == "R")
                                        risultato = "R";
                }
                else
                {
                    risultato = "P";
                }
            }
            else
            {
                // A missing grade always yields "Y".
                risultato = "Y";
            }
            return risultato;
        }
        private string ValorePosizione(rapportilavoro rapporto)
        {
            // Any status not tested below, including null, keeps "F".
            string risultato = "F";
            // For status "L", the nested if/else picks "D" only when the dismissal type is "4";
            // every other type gives "C".
            if (rapporto.Stato == "L")
                if (rapporto.TipoLicenziamentoUniemens == "4")
                    risultato = "D";
                else
                    risultato = "C";
            else
                if (rapporto.Stato == "S")
                risultato = "A";
            else
                if (rapporto.Stato == "P")
                risultato = "B";
            else
                if (rapporto.Stato == "T" || rapporto.Stato == "I")
                risultato = "L";
            return risultato;
        }
        private string ValoreQualifica(qualifiche qualifica)
        {
            string risultato = string.Empty;
            if (qualifica != null)
            {
                // Several grades share a code: "2", "Q" and "R" give "1", and "1", "6" and "W"
                // give "3". Grades not listed return an empty string.
                if (qualifica.QualificaAssicurativa == "2" || qualifica.QualificaAssicurativa == "Q")
                    risultato = "1";
                else
                    if (qualifica.QualificaAssicurativa == "1")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "5")
                    risultato = "4";
                else
                    if (qualifica.QualificaAssicurativa == "6")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "7")
                    risultato = "5";
                else
                    if (qualifica.QualificaAssicurativa == "8")
                    risultato = "8";
                else
                    if (qualifica.QualificaAssicurativa == "9")
                    risultato = "9";
                else
                    if (qualifica.QualificaAssicurativa == "3")
                    risultato = "D"; //Non specificata, ripresa da noi
                else
                    if (qualifica.QualificaAssicurativa == "W")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "R")
                    risultato = "1";
            }
            else
            {
                // A missing grade yields "Y", the same as in ValoreSubQualifica.
                risultato = "Y";
            }
            return risultato;
        }
        private string ValoreStatoCivile(string statocivile)
        {
            // Unknown or null marital status falls back to "1".
            string risultato = "1";
            switch (statocivile)
            {
                case "C":
                    risultato = "2";
                    break;
                case "V":
                    risultato = "3";
                    break;
                case "S":
                    risultato = "4";
                    break;
                case "D":
                    risultato = "5";
                    break;
            }
            return risultato;

        }

        private string ValoreTitoloStudio(string titolostudio)
        {
            // Unknown or null education codes fall back to "1". The source codes are not mapped in
            // numeric order: "40" gives "4" but "30" gives "5".
            string risultato = "1";
            switch (titolostudio)
            {
                case "10":
                    risultato = "2";
                    break;
                case "20":
                    risultato = "3";
                    break;
                case "40":
                    risultato = "4";
                    break;
                case "30":
                    risultato = "5";
                    break;
                case "50":
                    risultato = "6";
                    break;
                case "60":
                    risultato = "7";
                    break;
                case "70":
                    risultato = "8";
                    break;
                case "80":
                    risultato = "9";
                    break;
            }
            return risultato;
        }
        internal void RegistraDefinizione(string codicetabella, int codicecampo, string descrizione)
        {
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Table code and field code together act as the key. An existing definition has
                // only bridator description overwritten, so calling this again with the same key never
                // adds a duplicate.
                var codice = db.exportcp.FirstOrDefault(x => x.CodiceTabella == codicetabella && x.CodiceCampo == codicecampo);
                if (codice == null)
                {
                    codice = new exportcp { CodiceTabella = codicetabella, CodiceCampo = codicecampo };
                    db.Add(codice);
                }
                codice.Descrizione = descrizione;
                db.SaveChanges();
            }
        }

        internal aziendeattivita GetAttivita(int idazienda)
        {
            aziendeattivita attivita = new aziendeattivita();
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // An activity with a non-empty Atecofin2007 is preferred, taking the lowest
                // Codice. Otherwise the lowest Codice of any activity is used. If the company has
                // no activities, null is returned and the object created above is discarded.
                attivita = db.aziendeattivita
                    .Where(x => x.IdAziende == idazienda && !string.IsNullOrEmpty(x.Atecofin2007))
                    .OrderBy(o => o.Codice)
                    .FirstOrDefault();
                if (attivita == null)
                    attivita = db.aziendeattivita.Where(x => x.IdAziende == idazienda).OrderBy(o => o.Codice).FirstOrDefault();
            }
            return attivita;
        }

        internal void AggiornaCodiceEnte(int id, int ordine)
        {
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                var azie = db.aziendeenti.FirstOrDefault(x => x.Id == id);
                // An unknown id is ignored without error and nothing is saved.
                if(azie != null)
                {
                    azie.CodiceTravaso = ordine;
                    db.SaveChanges();
                }
            }
        }

        internal ObservableCollection<DatiInail> CaricaDatiInail(int idazienda, int anno, int meseinail)
        {
            // These bounds cover January up to month meseinail in yyyymm form, the same form as
            // MeseCompetenza: anno*100+1 to anno*100+meseinail. If meseinail is 0, the upper bound
            // falls below the lower one and nothing is loaded.
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + meseinail;

            ObservableCollection<DatiInail> dati = new ObservableCollection<DatiInail>();
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Payslips with no position, or whose position has no transfer code, are left out
                // here. This is why Value below is always present.
                var cedolinipiede = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                                            && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                                                                            && Tpiede.cedolini.aziendeinailposizioni != null)
                    .Select(x => new
                    {
                        x.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                        x.ImponibilprineVane,
                        OreLavorate = x.cedolini.OreLavorate,
                        CodiceTravaso = x.cedolini.aziendeinailposizioni.CodiceTravaso
                    }).Where(x => x.CodiceTravaso != null).ToList();
                foreach (var item in cedolinipiede)
                {
                    // There is one line per ProgressivoAssunzione, found by a linear search, so
                    // the lines keep the order in which employees first appear.
                    var linea = dati.FirstOrDefault(x => x.Matricola == item.ProgressivoAssunzione);
                    if (linea == null)
                    {
                        linea = new DatiInail { Matricola = item.ProgressivoAssunzione };
                        dati.Add(linea);
                    }
                    // Each employee has at most ten positions. A payslip goes into the first slot
                    // that already holds bridator transfer code, or else into the first empty slot (0).
                    // Once all ten slots hold other codes, the payslip's hours and pay are not
                    // counted.
                    for (int i = 0; i < 10; i++)
                    {
                        if (linea.Codice[i] == item.CodiceTravaso || linea.Codice[i] == 0)
                        {
                            try
                            {
                                // Value cannot be null here because of the filter on CodiceTravaso
                                // in the query above.
                                linea.Codice[i] = item.CodiceTravaso.Value;
                            }
                            catch (Exception ex)
                            {
                                System.Windows.MessageBox.Show(ex.InnerException.Message);
                            }
                            // The casts drop the fractional part of each payslip's hours and
                            // taxable pay before adding. For example, 7.5 and 8.9 hours add up to
                            // 15, not 16.4.
                            linea.Ore[i] += (int) Libreria.FunzioniNumeriche.ToDecimal(item.OreLavorate);
                            linea.Imponibile[i] += (int)Libreria.FunzioniNumeriche.ToDecimal(item.ImponibilprineVane);
                            break;
                        }
                    }
                }
            }
            return dati;
        }
    }
}
