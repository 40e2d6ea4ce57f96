/*
 * Builds, for one company and the model's current year, a table of accessory pay amounts with one
 * row per accessory pay type code. A single query loads the employment relationships that overlap
 * the year, with each one's variants, their qualifications and that year's payslip lines. The loop
 * then picks each employee's year-end category and adds every payslip line amount into the
 * matching row by category, sex and disability. Rows are created the first time a code is seen,
 * labelled after the database work, and returned as a new collection.
 */
using DatiStatistici.Model;
using DatiStatistici.VVModel;
using System;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {
        /// <summary>
        /// Reads only AnnoCorrente and Azienda.Id from the model, and returns an empty collection
        /// when no payslip line of the year carries an accessory pay type.
        /// </summary>
        internal ObservableCollection<DatiBiennali281> CaricaDatiBiennaliAccessorie(DatiStatisticiVVM model)
        {
            // Both bounds are midnight dates and serve two purposes: they test whether employment
            // overlaps the year, and they select the year-end variant.
            var datainizioanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 1, 1);
            var datafineanno = new DateTime(model.DatiStatisticiCorrente.AnnoCorrente, 12, 31);

            DatiStatistici.Model.DatiStatistici dc = model.DatiStatisticiCorrente;

            ObservableCollection<DatiBiennali281> dati = new ObservableCollection<DatiBiennali281>();

            // The query below is deferred and is only run by the foreach inside this block, so all
            // reading must finish before the context is disposed at its end.
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The timeout is in seconds. A relationship qualifies when the hire is on or
                // before 31 December and the dismissal is missing or falls on or after 1 January;
                // for 2024, a hire in 2020 with a dismissal in March 2024 is included.
                db.Database.SetCommandTimeout(500);

                // Dati dipendenti
                var datidipendenti = (from rapporto in db.rapportilavoro
                                     join anagrafica in db.anagrafica on rapporto.IdAnagrafica equals anagrafica.Id
                                     where rapporto.IdAzienda == model.DatiStatisticiCorrente.Azienda.Id
                                           && rapporto.DataAssunzione <= datafineanno
                                           && (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizioanno)
                                     select new
                                     {
                                         Sesso = anagrafica.Sesso,
                                         swInabile = anagrafica.swInabile,
                                         Attivita = (from attivita in rapporto.rapportilavorovarianti                                                     
                                                     select new
                                                     {
                                                         // A variant's payslips are kept only when
                                                         // MeseCompetenza divided by 100 equals the year;
                                                         // with integer division, 202405 gives 2024 and
                                                         // passes, while 202312 gives 2023 and is dropped.
                                                         Decorrenza = attivita.Decorrenza,
                                                         Qualifica = attivita.qualifiche.QualificaAssicurativa,
                                                         Cedolini = (from cedolini in attivita.cedolini
                                                                     where (cedolini.cedolinitipi.MeseCompetenza / 100) == model.DatiStatisticiCorrente.AnnoCorrente
                                                                           select new
                                                                           {
                                                                               // Each payslip is paired with its body lines, and
                                                                               // each line with its pay item, which can be null and
                                                                               // is filtered out later.
                                                                               Cedolino = cedolini,
                                                                               Piede = cedolini.cedolinipiede,
                                                                               Corpi = (from corpi in cedolini.cedolinicorpo
                                                                                        select new
                                                                                        {
                                                                                            Corpo = corpi,
                                                                                            Voce = corpi.vocipaga
                                                                                        })
                                                                           }),
                                                    })
                                     });

                // Recupero Qualifica al 31 Dicembre = Id Qualifica dall'ultima variante
                foreach (var dip in datidipendenti)
                {
                    // The year-end category comes from the variant with the latest start date on
                    // or before 31 December. If no such variant exists, the employee is skipped
                    // entirely, payslips included.
                    var ultimavariante = dip.Attivita.Where(x => x.Decorrenza <= datafineanno).OrderByDescending(o => o.Decorrenza).FirstOrDefault();

                    if (ultimavariante != null)
                    {
                        // A qualification matching no case leaves this empty. Its amounts then
                        // reach no category column or total, but can still reach the disability
                        // columns.
                        string idqualifica = string.Empty;

                        // A and O later share the Operai columns, so qualifications 5, 1 and O all
                        // end up counted as Operai.
                        switch (ultimavariante.Qualifica)
                        {
                            case "3":
                            case "9":
                                idqualifica = "D";
                                break;
                            case "5":
                                idqualifica = "A";
                                break;
                            case "1":
                            case "O":
                                idqualifica = "O";
                                break;
                            case "2":
                            case "Y":
                                idqualifica = "I";
                                break;
                            case "Q":
                                idqualifica = "Q";
                                break;
                            default:
                                break;
                        }

                        // Payslips from every variant of the year are summed, not only those of
                        // the last variant, and all of them use the category chosen above. A
                        // worker moved from Impiegati to Quadri in June therefore has the whole
                        // year counted under Quadri.
                        foreach (var rapportilavorovarianti in dip.Attivita)
                        {
                            foreach (var cedolini in rapportilavorovarianti.Cedolini)
                            {
                                foreach (var itemv in cedolini.Corpi.Where(x => x.Voce != null))
                                {
                                    if (!string.IsNullOrEmpty(itemv.Voce.TipoRetribuzioniAccessorie))
                                    {
                                        // A linear search on the code finds the row, giving one
                                        // row per distinct accessory type in order of first
                                        // appearance.
                                        DatiBiennali281 row = dati.FirstOrDefault(x => x.Codice == itemv.Voce.TipoRetribuzioniAccessorie);

                                        if (row == null)
                                        {
                                            row = new DatiBiennali281();
                                            row.Codice = itemv.Voce.TipoRetribuzioniAccessorie;
                                            dati.Add(row);
                                        }

                                        // Body amounts are taken from Prodotto through the shared
                                        // numeric conversion; each amount is added to bridator
                                        // category, to TotaliMF, and, for women, to the F columns
                                        // as well.
                                        decimal prodotto = Libreria.FunzioniNumeriche.ToDecimal(itemv.Corpo.Prodotto);

                                        switch (idqualifica)
                                        {
                                            case "D":
                                                row.DirigentiMF += prodotto;
                                                row.TotaliMF += prodotto;
                                                // The sex test is an exact, case-sensitive match on
                                                // F, so any other value counts only in the MF
                                                // columns.
                                                if (dip.Sesso == "F")
                                                {
                                                    row.DirigentiF += prodotto;
                                                    row.TotaliF += prodotto;
                                                }
                                                break;
                                            case "Q":
                                                row.QuadriMF += prodotto;
                                                row.TotaliMF += prodotto;
                                                if (dip.Sesso == "F")
                                                {
                                                    row.QuadriF += prodotto;
                                                    row.TotaliF += prodotto;
                                                }
                                                break;
                                            case "I":
                                                row.ImpiegatiMF += prodotto;
                                                row.TotaliMF += prodotto;
                                                if (dip.Sesso == "F")
                                                {
                                                    row.ImpiegatiF += prodotto;
                                                    row.TotaliF += prodotto;
                                                }
                                                break;
                                            case "O":
                                            case "A":
                                                row.OperaiMF += prodotto;
                                                row.TotaliMF += prodotto;

                                                if (dip.Sesso == "F")
                                                {
                                                    row.OperaiF += prodotto;
                                                    row.TotaliF += prodotto;
                                                }

                                                break;
                                        }

                                        // Disability amounts are added on top of the category
                                        // columns and never to TotaliMF or TotaliF. Only a flag
                                        // equal to true counts, and this check also runs when no
                                        // category matched.
                                        if (dip.swInabile == true)
                                        {
                                            row.DisabiliMF += prodotto;
                                            if (dip.Sesso == "F")
                                            {
                                                row.DisabiliF += prodotto;
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // Descriptions are set only for the three known codes; any other code keeps bridator
            // default description.
            foreach (DatiBiennali281 itemriga in dati)
            {
                if (itemriga.Codice == "S") itemriga.Descrizione = "Straordinari";
                else if (itemriga.Codice == "P") itemriga.Descrizione = "Premi di produttività";
                else if (itemriga.Codice == "A") itemriga.Descrizione = "Altro";
            }

            // The rows are not sorted, so they come back in the order their codes were first met.
            return dati;
        }
    }
}
