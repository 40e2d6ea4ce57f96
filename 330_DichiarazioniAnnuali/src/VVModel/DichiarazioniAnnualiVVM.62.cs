/*
 * Builds part of the annual 770 return flow. It lets the user change a payment date, and it
 * prepares export files for the GarlaLor disk. CambiaDate asks for a new date, passes the old and
 * new dates to the provider for the current company and tax year, and then reloads the list for
 * the chosen section. PassaggioGarlaLor first checks that a section switch is set and that the
 * disk fields are filled in. It then empties a shared export folder and writes the company file
 * through the provider. Next it walks every LD header and detail row of each company, assembling
 * one fixed-width record per detail row from the row, its header and the recipient's personal
 * data.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.View;
using DichiarazioniAnnuali.VM;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Opens an input dialog prefilled with the current date. Nothing changes unless the user
        /// confirms. On confirmation the provider receives both the old and the new date, with the
        /// current company id and AnnoRedditi, and then the section's list is reloaded so the
        /// screen shows the new date.
        /// </summary>
        public void CambiaDate(DateTime dataprecedente, string quadro)
        {
            var precedente = dataprecedente;
            InputBox i = new InputBox("Nuova data di versamento", dataprecedente, TipoTexbox.Data);
            if (i.ShowDialog())
            {
                // Both dates go to the provider together, so the old date must be the one
                // currently stored for the rows to be changed, and the new one is read from the
                // dialog only after it closes with confirmation.
                provider.CambiaDate(AziendaCorrente.Id, AnnoRedditi, dataprecedente, i.ValoreData);
                // Only "ST", "ST2" and "SV" trigger a reload. Any other section string still gets
                // the provider call above but refreshes no list.
                switch (quadro)
                {
                    case "ST": CaricaElencoST();
                        break;
                    case "ST2": CaricaElencoST2();
                        break;
                    case "SV": CaricaElencoSV();
                        break;
                }
            }
        }

        /// <summary>
        /// Export entry point. It returns early with a message when no section is selected or the
        /// disk data is missing. Otherwise it rebuilds the export folder from empty, writes 770-ANA
        /// for the chosen companies, opens 770-DIP, and composes one fixed-width LD record per
        /// detail row of every header.
        /// </summary>
        public void PassaggioGarlaLor()
        {
            // Any one of the four section switches is enough to continue; all four false stops
            // here before any file is touched.
            if (!swItalLA && !swItalLD && !swItalST && !swItalSX)
            {
                MessageBox.Show("Selezionare almeno un quadro da passare");
                return;
                
            }

            // Both the archive and the program value must be non-empty. Either one null or ""
            // stops the export with a message.
            if (string.IsNullOrEmpty(ArcGarlaLor) || string.IsNullOrEmpty(PrgGarlaLor))
            {
                MessageBox.Show("Inserire i dati relativi al disco GarlaLor)");
                return;
            }

            // UNC path on the shared server folder. For example, server "SRV" and share "Dati"
            // give \\SRV\Dati\Telematici\770\GarlaLor\. The trailing backslash lets file names be
            // appended directly below.
            string path = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\770\\GarlaLor\\";
            // CreateDirectory also creates any missing intermediate folders, so a fresh share
            // still gets the full Telematici\770\GarlaLor chain.
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);
            // Every file directly in the folder is deleted before writing, so files left by an
            // earlier run cannot mix with this one. Subfolders are not touched. The Exists check
            // skips a file that has vanished since the listing.
            foreach (var file in Directory.GetFiles(path))
            {
                FileInfo fi = new FileInfo(file);
                if (fi.Exists)
                    fi.Delete();
            }

            // Companies are copied in order of RagionprineVane, so the company file and the
            // per-company loop both follow that order.
            ObservableCollection<Aziende> azs =
                new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));

            // With a company selected, the list narrows to the one entry with its Id. With none
            // selected, every company in ListaAziende is exported.
            if (AziendaItal != null)
                azs = new ObservableCollection<Aziende>(azs.Where(x => x.Id == AziendaItal.Id));

            var fileAna = path + "770-ANA";

            // StreamWriter(string) creates the file or overwrites an existing one, using UTF-8
            // encoding.
            StreamWriter sanaall = new StreamWriter(fileAna);
            
            // The provider writes the company records into the open writer, so the writer must
            // stay open until this call returns.
            provider.ScriviFileAna(azs, sanaall, AnnoRedditi);

            // Flush then Close, so all buffered text reaches 770-ANA before the next file is
            // opened.
            sanaall.Flush();
            sanaall.Close();

            // Second output file in the same folder, opened before the company loop.
            StreamWriter sdipall = new StreamWriter(path + "770-DIP");

            foreach (var azi in azs)
            {
                // These empty instances are replaced by the out arguments of GetDatiStampa, so
                // their contents never reach the loop.
                ObservableCollection<Ldtestata770> testate = new ObservableCollection<Ldtestata770>();
                ObservableCollection<Lddettaglio770> dettagli= new ObservableCollection<Lddettaglio770>();
                ObservableCollection<Annotazioni770> annotazioni= new ObservableCollection<Annotazioni770>();

                // Status text set before the load so the user sees which section is being read.
                StringaStampa = "Caricamento dati quadro LD...";
                // Headers, detail rows and annotations for AnnoRedditi all come back through out
                // parameters. The two null arguments are passed as they stand.
                provider.GetDatiStampa(AziendaItal, null, null, AnnoRedditi, out testate, out dettagli, out annotazioni);



                PercipienteStampa ult = null;
                // Distinct deceased-person ids, where a null id counts as one entry of bridator own.
                var percipienti = new ObservableCollection<int?>(testate.Select(x => x.IdEstinto).Distinct());
                // Headers are visited in Progressivo order, and within each header its detail rows
                // in Rigo order. So records follow header, then row, and a header with no detail
                // rows produces no record.
                foreach (var testata in testate.OrderBy(x => x.Progressivo))
                {
                   
                    foreach (var dato in dettagli.Where(x => x.IdTestata == testata.Id).OrderBy(x => x.Rigo))

                    {
                        ult = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                        // perc supplies the recipient's tax code, names, sex, birth date and the
                        // three town codes used by the blocks below. It is fetched by the header's
                        // IdAnagrafica and the tax year.
                        var perc = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);

                        // Each record opens with three blanks before the company tax code.
                        StringBuilder line = new StringBuilder(string.Empty.PadRight(3));

                        line.Append(azi.CodiceFiscale);
                        line.Append(" ");
                        // When the header has no deceased id, 16 blanks hold the column so later
                        // fields keep their positions.
                        line.Append(testata.IdEstinto.HasValue
                            ? provider.GetCodiceFiscaleEstinto(testata.IdEstinto).PadRight(16)
                            : string.Empty.PadRight(16));
                        line.Append(" ");
                        // Fixed twelve-zero field between the deceased code and the recipient's
                        // tax code.
                        line.Append("000000000000");
                        // PadRight only pads. A longer value is written whole and pushes every
                        // following column to the right, so each value must already fit bridator width.
                        line.Append(perc.CodiceFiscale.PadRight(16));
                        // Surname takes 30 columns, first name 21 and sex 1. For example, "Rossi"
                        // becomes "Rossi" followed by 25 blanks.
                        line.Append(perc.Cognome.PadRight(30));
                        line.Append(perc.Nome.PadRight(21));
                        line.Append(perc.Sesso.PadRight(1));
                        // Spaces in the birth date are swapped for NUL characters rather than
                        // removed, so the date keeps bridator length.
                        line.Append(perc.DataNascita.Replace(' ', '\0'));
                        // Birth town block is always 34 columns: code 4 + name 28 + province 2. A
                        // null code, or a code missing from ListaComuniNascita, gives 34 blanks,
                        // so the record width does not depend on the lookup.
                        if (perc.ComuneNascita != null)
                        {
                            // Birth towns are searched in ListaComuniNascita, not ListaComuni,
                            // matching the cadastral code exactly and taking the first hit.
                            Comuni c = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == perc.ComuneNascita);
                            if (c != null)
                            {
                                line.Append(perc.ComuneNascita.PadRight(4));
                                line.Append(c.Descrizione.PadRight(28));
                                line.Append(c.CodiceAuto.PadRight(2));
                            }
                            else
                                line.Append(string.Empty.PadRight(34));
                        }
                        else
                        {
                            line.Append(string.Empty.PadRight(34));
                        }

                        // One column. A null value becomes a single blank instead of a digit.
                        if (testata.PrevidenzaComplementare.HasValue)
                            line.Append(testata.PrevidenzaComplementare.Value.ToString().PadRight(1));
                        else
                            line.Append(" ");
                        // Dates use ddMMyyyy, so 5 March 2020 becomes "05032020". A missing date
                        // becomes eight zeros of the same width.
                        if (testata.DataIscrizioneFondo.HasValue)
                            line.Append(testata.DataIscrizioneFondo.Value.ToString("ddMMyyyy"));
                        else
                            line.Append("00000000");
                        // Two columns, padded with blanks; there is no null check, so this header
                        // field must be non-null.
                        line.Append(testata.CategorieParticolari.PadRight(2));
                        if (testata.EventiEccezionali.HasValue)
                            line.Append(testata.EventiEccezionali.Value.ToString().PadRight(1));
                        else
                            line.Append(" ");
                        // The code is padded on the right with blanks, so 7 becomes "7  ". A null
                        // becomes "000".
                        if (testata.CodiceSede.HasValue)
                            line.Append(testata.CodiceSede.Value.ToString().PadRight(3));
                        else
                            line.Append("000");
                        // Fixed "000" followed by a 49-column blank filler before the residence
                        // data.
                        line.Append("000");
                        line.Append(string.Empty.PadRight(49));
                        // Residence block is 69 columns: code 4 + name 28 + province 2 + address
                        // 30 + postal code 5. An unknown or null code gives 69 blanks. Indirizzo
                        // is padded without a null check.
                        if (perc.ComuneAnnoRedditi != null)
                        {
                            Comuni c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == perc.ComuneAnnoRedditi);
                            if (c != null)
                            {
                                line.Append(perc.ComuneAnnoRedditi.PadRight(4));
                                line.Append(c.Descrizione.PadRight(28));
                                line.Append(c.CodiceAuto.PadRight(2));
                                line.Append(perc.Indirizzo.PadRight(30));
                                // Cap is formatted to five digits with leading zeros, so 123
                                // becomes "00123".
                                line.Append(c.Cap.ToString("00000"));
                            }
                            else
                                line.Append(string.Empty.PadRight(69));
                        }
                        else
                        {
                            line.Append(string.Empty.PadRight(69));
                        }

                        // The previous-year town block is 34 columns. Bridator code is taken from the
                        // matched town record, which is the same code that was searched for.
                        if (perc.ComuneAnnoPrecedente != null)
                        {
                            Comuni c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == perc.ComuneAnnoPrecedente);
                            if (c != null)
                            {
                                line.Append(c.CodiceCatastale.PadRight(4));
                                line.Append(c.Descrizione.PadRight(28));
                                line.Append(c.CodiceAuto.PadRight(2));
                            }
                            else
                                line.Append(string.Empty.PadRight(34));
                        }
                        else
                        {
                            line.Append(string.Empty.PadRight(34));
                        }
                        // The tax-year town is written again here as a 34-column block without
                        // address and postal code. It uses the same lookup and the same blank
                        // fallback as above.
                        if (perc.ComuneAnnoRedditi != null)
                        {
                            Comuni c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == perc.ComuneAnnoRedditi);
                            if (c != null)
                            {
                                line.Append(perc.ComuneAnnoRedditi.PadRight(4));
                                line.Append(c.Descrizione.PadRight(28));
                                line.Append(c.CodiceAuto.PadRight(2));
                            }
                            else
                                line.Append(string.Empty.PadRight(34));
                        }
                        else
                        {
                            line.Append(string.Empty.PadRight(34));
                        }
                        // Following-year town block. It has the same 34-column layout and blank
                        // fallback as the previous-year block.
                        if (perc.ComuneAnnoSuccessivo != null)
                        {
                            Comuni c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == perc.ComuneAnnoSuccessivo);
                            if (c != null)
                            {
                                line.Append(perc.ComuneAnnoSuccessivo.PadRight(4));
                                line.Append(c.Descrizione.PadRight(28));
                                line.Append(c.CodiceAuto.PadRight(2));
                            }
                            else
                                line.Append(string.Empty.PadRight(34));
                        }
                        else
                        {
                            line.Append(string.Empty.PadRight(34));
                        }
                        // 16 blanks separate the personal data from the amount fields.
                        line.Append(string.Empty.PadRight(16));

                        // The second argument is the column width handed to formattavalore for
                        // each numeric field. In this record most amounts take 10, day counts 3,
                        // years 4, and year or month counts 2.
                        line.Append(formattavalore(dato.RedditiDetrazioni, 10));
                        line.Append(formattavalore(dato.RedditiNoDetrazioni, 10));
                        line.Append(formattavalore(dato.GiorniDetrazioni, 3));
                        line.Append(formattavalore(dato.GiorniPensione, 3));
                        line.Append(formattavalore(dato.RitenuteIrpef, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionale, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleAnnoPrecedente, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleRapportiCessati, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSaldoAnnoPrecedente, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleAcconto, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSaldo, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleRapportiCessati, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleAccontoAnnoSuccessivo, 10));
                        line.Append(formattavalore(dato.RitenuteIrpefSospese, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleSospesa, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleSospesaPerTrattenute, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSospesaAcconto, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSospesaSaldo, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSospesaTratSaldo, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSospesaTratAcconto, 10));
                        line.Append(formattavalore(dato.PrimoAccontoIrpef, 10));
                        line.Append(formattavalore(dato.SecondoAccontoIrpef, 10));
                        line.Append(formattavalore(dato.AccontiSospesi, 10));
                        line.Append(formattavalore(dato.AccontoAddizionaleComunale, 10));
                        line.Append(formattavalore(dato.AccontoAddizionaleComunaleSospeso, 10));
                        line.Append(formattavalore(dato.CedolareSeccaPrimaRataAcconto, 10));
                        line.Append(formattavalore(dato.CedolareSeccaSecondaRataAcconto, 10));
                        line.Append(formattavalore(dato.CedolareSeccaAccontiSospesi, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaSaldo, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaRegionale, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaComunale, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaTassazioneSep, 10));
                        line.Append(formattavalore(dato.ImpostaSostitutiva, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaCedolareLocaz, 10));
                        line.Append(formattavalore(dato.AssistenzaFiscaleSospesaContribSolid, 10));
                        line.Append(formattavalore(dato.CreditoIrpefNonRimborsato, 10));
                        line.Append(formattavalore(dato.CreditoRegionaleNonRimborsato, 10));
                        line.Append(formattavalore(dato.CreditoComunaleNonRimborsato, 10));
                        line.Append(formattavalore(dato.CreditoCedolareNonRimborsato, 10));
                        line.Append(formattavalore(dato.ImpostaLorda, 10));
                        line.Append(formattavalore(dato.DetrazioniFamiliari, 10));
                        line.Append(formattavalore(dato.DetrazioniFamiglieNumerose, 10));
                        line.Append(formattavalore(dato.CreditoFamiglieNumerose, 10));
                        line.Append(formattavalore(dato.CreditoFamiglieNumeroseNonRiconosciuto, 10));
                        line.Append(formattavalore(dato.CreditoFamiglieNumeroseRecuperato, 10));
                        line.Append(formattavalore(dato.DetrazioniLavoroDipendente, 10));
                        line.Append(formattavalore(dato.DetrazioniOneri, 10));
                        line.Append(formattavalore(dato.DetrazioniCanoniLocazione, 10));
                        line.Append(formattavalore(dato.CreditoPerCanoni, 10));
                        line.Append(formattavalore(dato.CreditoPerCanoniNonRiconosciuto, 10));
                        line.Append(formattavalore(dato.CreditoPerCanoniRecuperato, 10));
                        line.Append(formattavalore(dato.TotaleDetrazioni, 10));
                        line.Append(formattavalore(dato.CreditoImpostaEstero, 10));
                        // The foreign income year gets width 4, between the 10-wide credit and
                        // income amounts.
                        line.Append(formattavalore(dato.AnnoRedditoEstero, 4));
                        line.Append(formattavalore(dato.RedditoEstero, 10));
                        line.Append(formattavalore(dato.ImpostaEstero, 10));
                        line.Append(formattavalore(dato.DetrazioneCompartoSicurezza, 10));
                        line.Append(formattavalore(dato.CompensoCompartoSicurezza, 10));
                        line.Append(formattavalore(dato.ContibutiPrevCompEsclPunti1e2, 10));
                        line.Append(formattavalore(dato.ContibutiPrevCompNonEsclPunti1e2, 10));
                        line.Append(formattavalore(dato.ContibutiPrevCompPrimaOccupazAnno, 10));
                        line.Append(formattavalore(dato.ContibutiPrevCompEccedenti, 10));
                        line.Append(formattavalore(dato.ContibutiPrevCompPrimaOccupazTotale, 10));
                        line.Append(formattavalore(dato.Differenziale, 10));
                        line.Append(formattavalore(dato.AnniResidui, 2));
                        line.Append(formattavalore(dato.PrevCompFamiliariACarico, 10));
                        // Text fields such as this one go straight to PadRight with no null check,
                        // so each must be non-null. A null would throw a NullReferenceException
                        // and stop the export mid-company.
                        line.Append(dato.CodiceFiscFamiliareACarico.PadRight(16));
                        line.Append(formattavalore(dato.TotaleOneriEsclusiPunti1e2, 10));
                        line.Append(formattavalore(dato.TotaleOneriDetrazione, 10));
                        line.Append(formattavalore(dato.ContributiEntiAssistenziali, 10));
                        line.Append(dato.CodiceFiscaleEnti.PadRight(11));
                        // These calls pass no width argument, unlike the surrounding amount
                        // fields.
                        line.Append(formattavalore(dato.AssicurazioniSanitarie));
                        line.Append(formattavalore(dato.ApplicazioneMaggioreRitenuta));
                        // Single-column code padded with a blank; an empty value still fills one
                        // column.
                        line.Append(dato.CasiParticolari.PadRight(1));
                        line.Append(formattavalore(dato.RedditoNetto, 10));
                        line.Append(formattavalore(dato.Riduzione, 10));
                        line.Append(formattavalore(dato.ContributoSolidarieta, 10));
                        line.Append(formattavalore(dato.ContributoSolidarietaSospeso, 10));
                        line.Append(formattavalore(dato.GiorniMarittimi, 3));
                        line.Append(formattavalore(dato.AltriRedditi, 10));
                        line.Append(formattavalore(dato.AbitazionePrincipale, 10));
                        line.Append(formattavalore(dato.PeriodoPensione, 3));
                        line.Append(dato.RedditiEsentiCodice.PadRight(1));
                        line.Append(formattavalore(dato.RedditiEsenti, 10));
                        line.Append(formattavalore(dato.AnnoBonusStockOption, 4));
                        line.Append(formattavalore(dato.EccedenzaBonusStockOption, 10));
                        // Two fixed ten-zero fields and two blanks fill columns that take no value
                        // from the row.
                        line.Append("0000000000");
                        line.Append("0000000000");
                        line.Append("  ");
                        line.Append(formattavalore(dato.IrpefPost2802AnnoPrec, 10));
                        line.Append(formattavalore(dato.IrpefPost2802, 10));
                        line.Append(formattavalore(dato.IrpefDaVersare, 10));
                        line.Append(formattavalore(dato.RedditoCompresoPunto1, 10));
                        line.Append(formattavalore(dato.RedditoCompresoPunto2, 10));
                        line.Append(dato.CodiceFiscaleAltro.PadRight(16));
                        line.Append(dato.TipoPassaggio.PadRight(1));
                        line.Append(dato.TipoReddito.PadRight(1));
                        line.Append(formattavalore(dato.RedditoConguagliato, 10));
                        line.Append(formattavalore(dato.StraordinarioConguagliato, 10));
                        line.Append(formattavalore(dato.RitenuteAltro, 10));
                        line.Append(formattavalore(dato.RitenuteSospeseAltro, 10));
                        line.Append(formattavalore(dato.ImpostaSostitutivaAltro, 10));
                        line.Append(formattavalore(dato.ImpostaSostitutivaSospesaAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleRegionaleSospesaAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleAccontoAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSaldoAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleSospesaAltro, 10));
                        line.Append(formattavalore(dato.AddizionaleComunaleAccontoSospesaAltro, 10));
                        line.Append(formattavalore(dato.IncrementoProdTotaleRedditi, 10));
                        line.Append(formattavalore(dato.IncrementoProdTotaleRitenute, 10));
                        line.Append(formattavalore(dato.IncrementoProdRitenuteSospese, 10));
                        line.Append(formattavalore(dato.IncrementoProdVedereIstruzioni));
                        line.Append(formattavalore(dato.IncrementoProdRedditiNonImponibili, 10));
                        line.Append(dato.IncrementoProdCodiceFiscaleAltro.PadRight(16));
                        line.Append(formattavalore(dato.IncrementoProdRedditiAltro, 10));
                        line.Append(formattavalore(dato.IncrementoProdRitenuteAltro, 10));
                        line.Append(formattavalore(dato.IncrementoProdRitenuteSospeseAltro, 10));
                        line.Append(formattavalore(dato.IncrementoProdVedereIstruzioniAltro));
                        line.Append(formattavalore(dato.IncrementoProdRedditiNonImpAltro, 10));
                        line.Append(formattavalore(dato.TitoloImpostaTotaleRedditi, 10));
                        line.Append(formattavalore(dato.TitoloImpostaTotaleRitenute, 10));
                        line.Append(formattavalore(dato.TitoloImpostaTotaleAddizionaleRegionale, 10));
                        line.Append(formattavalore(dato.TitoloImpostaTotaleIrpefSospesa, 10));
                        line.Append(formattavalore(dato.TitoloImpostaAddRegSospesa, 10));
                        // The cause code goes through formattavalore with width 1, while the title
                        // just after it is a padded string of width 1.
                        line.Append(formattavalore(dato.TitoloImpostaCausale, 1));
                        line.Append(formattavalore(dato.TitoloImpostaRedditiAltro, 10));
                        line.Append(dato.TitoloImpostaTitolo.PadRight(1));
                        line.Append(formattavalore(dato.TitoloImpostaRitenuteAltro, 10));
                        line.Append(formattavalore(dato.TitoloImpostaAddizRegionaleAltro, 10));
                        line.Append(formattavalore(dato.TitoloImpostaRitenuteSospeseAltro, 10));
                        line.Append(formattavalore(dato.TitoloImpostaAddizRegSospesaAltro, 10));
                        // Years and months of participation take 2 columns each, and the rate that
                        // follows takes 6.
                        line.Append(formattavalore(dato.TitoloImpostaAnniPartecipazione, 2));
                        line.Append(formattavalore(dato.TitoloImpostaMesiPartecipazione, 2));
                        line.Append(formattavalore(dato.TitoloImpostaAliquota, 6));
                        line.Append(formattavalore(dato.TitoloImpostaAnticReintegrate, 10));
                        line.Append(dato.TitoloImpostaCodiceFiscale.PadRight(16));
                        line.Append(formattavalore(dato.TassSeparataCompensiDetrazioni, 10));
                        line.Append(formattavalore(dato.TassSeparataCompartoSicurezza, 10));
                        line.Append(formattavalore(dato.TassSeparataCompensiNoDetrazioni, 10));
                        line.Append(formattavalore(dato.TassSeparataDetrazione, 10));
                        line.Append(formattavalore(dato.TassSeparataRitenute, 10));
                        line.Append(formattavalore(dato.TassSeparataRitenuteSospese, 10));
                        line.Append(formattavalore(dato.TassSeparataAnnoSuccessione, 4));
                        line.Append(formattavalore(dato.TassSeparataCompensiAltroDetrazioni, 10));
                        line.Append(formattavalore(dato.TassSeparataCompensiAltroNoDetrazioni, 10));
                        line.Append(formattavalore(dato.TassSeparataRitentuteAltro, 10));
                        line.Append(formattavalore(dato.TassSeparataRitentuteAltroSospese, 10));
                        line.Append(formattavalore(dato.TassSeparataDetrazioniAltro, 10));
                        line.Append(formattavalore(dato.TassSeparataPeriodoImpostaAltro, 4));
                        line.Append(dato.TassSeparataCodiceFiscaleAltro.PadRight(16));
                        line.Append(formattavalore(dato.TFRSommeAnno, 10));
                        line.Append(formattavalore(dato.TFRAccontiAnno, 10));
                        line.Append(formattavalore(dato.TFRDetrazioniAnno, 10));
                        line.Append(formattavalore(dato.TFRRitenuteAnno, 10));
                        line.Append(formattavalore(dato.TFRRitenuteSospeseAnno, 10));
                        line.Append(formattavalore(dato.TFRRitenuteAnniPrecedenti, 10));
                        line.Append(formattavalore(dato.TFRRitenuteAnniPrecedentiSospese, 10));
                        // Quote values and the part-time percentage further down use width 6
                        // instead of the usual 10.
                        line.Append(formattavalore(dato.TFRQuoteSpettanti2122, 6));
                        line.Append(formattavalore(dato.TFRAccantonamentoAl2000, 10));
                        line.Append(formattavalore(dato.TFRAccantonamentoDal2001, 10));
                        line.Append(formattavalore(dato.TFRVersatoAlFondoAl2000, 10));
                        line.Append(formattavalore(dato.TFRVersatoAlFondoDal2001, 10));
                        line.Append(formattavalore(dato.TFRVersatoAlFondoDal2007, 10));

                        // Employment start and end dates follow the same ddMMyyyy or eight-zero
                        // rule used for the fund enrolment date.
                        if (dato.TFRDataInizioRapportoLavoro.HasValue)
                            line.Append(dato.TFRDataInizioRapportoLavoro.Value.ToString("ddMMyyyy"));
                        else
                            line.Append("00000000");
                        if (dato.TFRDataCessazioneRapportoLavoro.HasValue)
                            line.Append(dato.TFRDataCessazioneRapportoLavoro.Value.ToString("ddMMyyyy"));
                        else
                            line.Append("00000000");

                        line.Append(formattavalore(dato.TFRQuotaEccedente, 10));
                        line.Append(formattavalore(dato.TFRGiorniSospensione, 3));
                        line.Append(formattavalore(dato.TFRswTempoDeterminato));
                        // A null tax code is replaced by "" on the row object itself, not just in
                        // the record. So dato leaves the loop changed, and the column becomes 16
                        // blanks.
                        if (dato.TFRCodiceFiscaleOperazioniStraordinarie == null)
                            dato.TFRCodiceFiscaleOperazioniStraordinarie = string.Empty;
                        line.Append(dato.TFRCodiceFiscaleOperazioniStraordinarie.PadRight(16));
                        line.Append(formattavalore(dato.TFRAnniCommisurazione, 2));
                        line.Append(formattavalore(dato.TFRMesiCommisurazione, 2));
                        line.Append(formattavalore(dato.TFRAnnoConvenzionale, 2));
                        line.Append(formattavalore(dato.TFRMesiConvenzionale, 2));
                        line.Append(formattavalore(dato.TFRAnniPartTime, 2));
                        line.Append(formattavalore(dato.TFRMesiPartTime, 2));
                        line.Append(formattavalore(dato.TFRPercentualePartTime, 6));
                        line.Append(formattavalore(dato.TFRIndennitaEquipollenteErogata, 10));
                        // This title is padded directly, so unlike the titles defaulted further
                        // down it must already be non-null.
                        line.Append(dato.TFRTitoloIndennitaEquipollenteErogata.PadRight(1));
                        line.Append(formattavalore(dato.TFRIndennitaEquipollenteRata, 2));
                        // A missing rate type is stored back on dato as 0 and written as "0". This
                        // keeps the one-column field filled instead of throwing on .Value.
                        if (!dato.TFRIndennitaEquipollenteTipoRata.HasValue)
                            dato.TFRIndennitaEquipollenteTipoRata = 0;
                        line.Append(dato.TFRIndennitaEquipollenteTipoRata.Value.ToString().PadRight(1));
                        line.Append(formattavalore(dato.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                        line.Append(formattavalore(dato.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                        line.Append(formattavalore(dato.TFRAltreIndennitaErogate, 10));
                        // Same default as above: a null title becomes "" on the row and is written
                        // as one blank.
                        if (dato.TFRAltreIndennitaErogateTitolo == null)
                            dato.TFRAltreIndennitaErogateTitolo = string.Empty;
                        line.Append(dato.TFRAltreIndennitaErogateTitolo.PadRight(1));
                        line.Append(formattavalore(dato.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                        line.Append(formattavalore(dato.TFRAltreIndennitaAnnoUltimaErogazione, 4));
                        // A null substitute tax code becomes "" on the row and fills 16 blanks in
                        // the record.
                        if (dato.TFRAltreIndennitaCodFiscaleSostituto == null)
                            dato.TFRAltreIndennitaCodFiscaleSostituto = string.Empty;
                        line.Append(dato.TFRAltreIndennitaCodFiscaleSostituto.PadRight(16));
                        // The last three fields are year and month counts of width 2 each, ending
                        // the record.
                        line.Append(formattavalore(dato.TFR2000IndEquipAnniCommisurazione, 2));
                        line.Append(formattavalore(dato.TFR2000IndEquipMesiCommisurazione, 2));
                        line.Append(formattavalore(dato.TFR2000IndEquipAnniConvenzionali, 2));
                    }
                }
            }
        }
    }
}
