/*
 * Reads the company's accounting entries for the acquisition year and turns them into rows of the
 * current communication. Black-list entries are totalled per counterparty into BL rows, and San
 * Marino entries of the acquisition month become one SE row each. Both readers follow the same
 * steps: reload ListaPN from the provider, filter it, resolve cause, VAT section, model and
 * counterparty from lists already loaded on the view model, apply the exclusion flags, and skip
 * entries whose VAT lines sum to zero. Results go into SpesometroCorrente's lists. swAbilita is
 * cleared before a worker runs and set again by the completion handler when no error occurred.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using GestioneAnagrafica.Model;
using Libreria;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.Model;
using System.Data;
using System.Windows.Markup;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Fills SpesometroCorrente.ListaQuadroBL from the entries of AziendaCorrente for
        /// AnnoAcquisizione. Amounts are accumulated into one Spesometrobl per counterparty, and a
        /// row already present in the list is reused, so its existing totals keep growing.
        /// </summary>
        private void AcquisizioneContabilitaBlackList()
        {
            // Appends a progress line to the running text instead of replacing it, so earlier
            // messages are kept.
            ErroriElaborazioni = ErroriElaborazioni + "Lettura registrazioni" + Environment.NewLine;
            ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>();
            ListaPN = provider.GetListaPN(AziendaCorrente.Id, AnnoAcquisizione);
            // Keeps only entries with a non-empty TipoBlackList; every later step works on this
            // filtered list.
            ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.Where(x => String.IsNullOrEmpty(x.TipoBlackList) == false));
            bool swScrivi = true;
            int segno = 1;
            string tipopartita = String.Empty;

            foreach (var pn in ListaPN)
            {
                swScrivi = true;
                // Cause, VAT section and model are taken from lists already on the view model. The
                // section must match both the register and the section of the cause, and it may be
                // null, which the skip checks allow for. First on the model, counterparty and VAT
                // code throws when nothing matches.
                Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == pn.IdCausaleContabile);
                Sezionaliiva sezionale = ListaSezionali.FirstOrDefault(x => (x.RegistroIVA == causale.RegistroIVA) && (x.Sezionale == causale.SezionaleIVA));
                Modellicontabili modello = ListaModelli.First(x => x.Id == causale.IdModellicontabili);
                // The model row of type PA supplies the Segno that later decides which side, C or
                // F, the entry is counted on.
                Modellicontabiliconti riga = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");

                // These view model properties are set before the skip checks, so after the loop
                // they hold the last entry examined, even if that entry was skipped.
                DataRegistrazione = pn.DataRegistrazione;
                NumeroRegistrazione = pn.NumeroRegistrazione;
                CausaleRegistrazione = causale.Codice;

                CliforCorrente = ListaClientiFornitori.First(x => x.Id == pn.Contropartita);
                Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                string codicecomune = String.Empty;
                // A natural person uses the legal municipality unless ctrEstero reports them as
                // foreign, in which case the birth place code is used. Any other subject uses the
                // legal municipality.
                if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto) == true)
                {
                    if (ctrEstero(anag)==false)
                    {
                        codicecomune = anag.ComuneLegale;
                    }
                    else
                    {
                        codicecomune = anag.LuogoNascita;
                    }
                    
                }
                else
                {
                    codicecomune = anag.ComuneLegale;
                }
                // A code with no match in the municipality list yields an empty Comuni instead of
                // null.
                Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                if(comune==null)
                {
                    comune = new Comuni();
                }
                // An entry is skipped when it has no account rows, is not flagged for the
                // communication, or bridator VAT section is intra-EU purchases or sales.
                if (pn.ListaConti.Count()==0)
                {
                    swScrivi = false;
                }
                if((pn.swSpesometro==null) || (pn.swSpesometro == false))
                {
                    swScrivi = false;
                }
                if ((sezionale != null) && (sezionale.swIntraAcquisti==true))
                {
                    swScrivi = false;
                }
                if ((sezionale != null) && (sezionale.swIntraVendite == true))
                {
                    swScrivi = false;
                }
                if(pn.swSpesometro == null || (pn.swSpesometro == false))
                {
                    swScrivi = false;
                }
                if (swScrivi == false)
                {
                    continue;
                }
                // Sums only VAT lines whose code has a non-zero TipoOperazione. If every line is
                // excluded, or the lines add up to 0 in both amount and tax, the entry is skipped
                // below.
                decimal importo = 0;
                decimal imposta = 0;
                foreach (var primanotaiva in pn.ListaIva)
                {
                    Codiciiva codiceiva = ListaCodiciIva.First(x => x.Codice == primanotaiva.CodiceIva);
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.TipoOperazione) == false)
                    {
                        importo += Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imponibile);
                        imposta += Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imposta);
                    }
                }
                segno = 1;
                tipopartita = pn.TipoContropartita;
                if ((importo == 0) && (imposta == 0))
                {
                    continue;
                }

                // Entries on register C count only when taxable amount plus tax exceeds 3600. For
                // example, 3000 + 660 = 3660 qualifies, but 3000 + 600 = 3600 does not. Entries on
                // any other register count whatever their total.
                if ((pn.RegistroIva == "C" && (importo + imposta > 3600)) || (pn.RegistroIva != "C"))
                {
                    // Looks up the counterparty's existing row first. Only when none exists is a
                    // new row created, with Provenienza C and swBlackList set, and added to
                    // ListaQuadroBL.
                    SpesometroBLCorrente = SpesometroCorrente.ListaQuadroBL.FirstOrDefault(x => x.IdClifor == pn.Contropartita);
                    if (SpesometroBLCorrente == null)
                    {
                        SpesometroBLCorrente = new Spesometrobl();
                        SpesometroBLCorrente.IdSpesometro = SpesometroCorrente.Id;
                        SpesometroBLCorrente.IdClifor = pn.Contropartita.Value;
                        SpesometroBLCorrente.Provenienza = "C";
                        SpesometroBLCorrente.swBlackList = true;
                        SpesometroBLCorrente.swNonResidente = false;
                        SpesometroBLCorrente.swAcquistiNonResidente = false;
                        SpesometroCorrente.ListaQuadroBL.Add(SpesometroBLCorrente);
                    }
                    // Side and sign come from the counterparty type and the PA row's Segno. Type C
                    // with Segno A is switched to F with segno -1. Any other type with Segno D is
                    // switched to C with segno -1. In every other case the type stands and segno
                    // stays 1.
                    segno = 1;
                    tipopartita = pn.TipoContropartita;
                    if (pn.TipoContropartita == "C")
                    {
                        if (riga.Segno == "A")
                        {
                            tipopartita = "F";
                            segno = -1;
                        }
                    }
                    else
                    {
                        if (riga.Segno == "D")
                        {
                            tipopartita = "C";
                            segno = -1;
                        }
                    }
                    // Type C adds to the Attive totals and any other type adds to the Passive
                    // totals. In both branches lines are added only when segno is 1, so an entry
                    // whose side was switched adds nothing.
                    if (tipopartita == "C")
                    {
                        foreach (var primanotaiva in pn.ListaIva)
                        {
                            Codiciiva codiceiva = ListaCodiciIva.First(x => x.Codice == primanotaiva.CodiceIva);
                            if (Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.TipoOperazione) == false)
                            {
                                // Each VAT line is truncated on bridator own before being added. Lines
                                // of 100.60 and 200.70 add up to 300, not 301, so the total can
                                // differ from a truncated sum of the whole entry.
                                importo = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imponibile));
                                imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imposta));
                                if (segno == 1)
                                {
                                    SpesometroBLCorrente.AttiveImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveImporto, importo);
                                    SpesometroBLCorrente.AttiveImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveImposta, imposta);
                                }

                            }
                        }
                    }
                    else
                    {
                        foreach (var primanotaiva in pn.ListaIva)
                        {
                            Codiciiva codiceiva = ListaCodiciIva.First(x => x.Codice == primanotaiva.CodiceIva);
                            if (Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.TipoOperazione) == false)
                            {
                                importo = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imponibile));
                                imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imposta));
                                if (segno == 1)
                                {
                                    SpesometroBLCorrente.PassiveImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveImporto, importo);
                                    SpesometroBLCorrente.PassiveImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveImposta, imposta);
                                }
                            }

                        }
                    }
                }

            }
        }

        /// <summary>
        /// Fills SpesometroCorrente.ListaQuadroSE with San Marino entries. Unlike the BL routine,
        /// each qualifying entry produces its own Spesometrose, and nothing is merged per
        /// counterparty.
        /// </summary>
        private void AcquisizioneContabilitaSanMarino()
        {
            ErroriElaborazioni = ErroriElaborazioni + "Lettura registrazioni" + Environment.NewLine;
            ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>();
            ListaPN = provider.GetListaPN(AziendaCorrente.Id, AnnoAcquisizione);
            // The year limit comes from the provider call, and this filter adds the San Marino
            // flag and registration month equal to MeseAcquisizione.
            ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.Where(x => x.swSanMarino == true && x.DataRegistrazione.Month == MeseAcquisizione));
            bool swScrivi = true;

            foreach (var pn in ListaPN)
            {
                swScrivi = true;
                Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == pn.IdCausaleContabile);
                Sezionaliiva sezionale = ListaSezionali.FirstOrDefault(x => (x.RegistroIVA == causale.RegistroIVA) && (x.Sezionale == causale.SezionaleIVA));
                Modellicontabili modello = ListaModelli.First(x => x.Id == causale.IdModellicontabili);
                Modellicontabiliconti riga = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");

                DataRegistrazione = pn.DataRegistrazione;
                NumeroRegistrazione = pn.NumeroRegistrazione;
                CausaleRegistrazione = causale.Codice;

                CliforCorrente = ListaClientiFornitori.First(x => x.Id == pn.Contropartita);
                Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                string codicecomune = String.Empty;
                // Here the choice runs the other way from the BL routine: a natural person for
                // whom ctrEstero is true uses the legal municipality, and otherwise the birth
                // place.
                if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto))
                {
                    if(ctrEstero(anag))
                    {
                        codicecomune = anag.ComuneLegale;
                    }
                    else
                    {
                        codicecomune = anag.LuogoNascita;
                    }
                }
                else
                {
                    codicecomune = anag.ComuneLegale;
                }
                Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                if (comune == null)
                {
                    comune = new Comuni();
                }
                if (pn.ListaConti.Count() == 0)
                {
                    swScrivi = false;
                }
                if ((pn.swSpesometro == null) || (pn.swSpesometro == false))
                {
                    swScrivi = false;
                }
                if ((pn.swSanMarino == null) || (pn.swSanMarino == false))
                {
                    swScrivi = false;
                }
                if ((sezionale != null) && (sezionale.swIntraAcquisti == true))
                {
                    swScrivi = false;
                }
                if ((sezionale != null) && (sezionale.swIntraVendite == true))
                {
                    swScrivi = false;
                }
                if (pn.swSpesometro == null || (pn.swSpesometro == false))
                {
                    swScrivi = false;
                }
                if (swScrivi == false)
                {
                    continue;
                }
                // Same totalling rule as the BL routine: only VAT codes with a non-zero
                // TipoOperazione count, and totals of 0 and 0 skip the entry.
                decimal importo = 0;
                decimal imposta = 0;
                foreach (var primanotaiva in pn.ListaIva)
                {
                    Codiciiva codiceiva = ListaCodiciIva.First(x => x.Codice == primanotaiva.CodiceIva);
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.TipoOperazione) == false)
                    {
                        importo += Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imponibile);
                        imposta += Libreria.FunzioniNumeriche.ToDecimal(primanotaiva.Imposta);
                    }
                }
                if ((importo == 0) && (imposta == 0))
                {
                    continue;
                }
                    // A new row is added for every qualifying entry, and rows already in
                    // ListaQuadroSE are not checked, so running this again on the same
                    // SpesometroCorrente adds more rows.
                    SpesometroSECorrente = new Spesometrose();
                    SpesometroSECorrente.IdSpesometro = SpesometroCorrente.Id;
                    SpesometroSECorrente.IdClifor = pn.Contropartita.Value;
                    SpesometroSECorrente.DataRegistrazione = pn.DataRegistrazione;
                    SpesometroSECorrente.DataDocumento = pn.DataDocumento;
                    SpesometroSECorrente.NumeroFattura = pn.NumeroDocumento;
                    SpesometroSECorrente.Provenienza = "C";
                    // Truncation is applied to the entry total, not to each line. Lines of 10.50
                    // and 20.80 give 31.30, stored as 31, while per-line truncation would give 10
                    // + 20 = 30.
                    SpesometroSECorrente.Importo = Math.Truncate(importo);
                    SpesometroSECorrente.Imposta = Math.Truncate(imposta);
                    SpesometroCorrente.ListaQuadroSE.Add(SpesometroSECorrente);

            }
        }
        /// <summary>
        /// RunWorkerCompleted handler. An exception thrown by the work method arrives in e.Error
        /// and is rethrown here before the message, so in that case swAbilita stays false.
        /// </summary>
        private void FineAcquisizioneContabilita(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // Re-enables whatever swAbilita controls only after a run without error.
            swAbilita = true;
        }

        /// <summary>
        /// Runs the hotel acquisition off the calling thread. swAbilita is cleared first,
        /// InizioAcquisizioneHotel does the work, and FineAcquisizioneHotel handles completion.
        /// </summary>
        private void AcquisizioneHotel()
        {
            swAbilita = false;
            // A new worker is created on each call. Both handlers are attached before
            // RunWorkerAsync, so the completion event cannot fire before it is handled.
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioAcquisizioneHotel);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineAcquisizioneHotel);
            worker.RunWorkerAsync();
        }
    }
}
