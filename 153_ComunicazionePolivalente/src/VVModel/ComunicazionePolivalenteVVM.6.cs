/*
 * Edits the detail sections of the communication held in SpesometroCorrente, one group of methods
 * per section type. The Nuovo methods create a blank record tied to the communication through
 * IdSpesometro, and the Modifica methods pick an existing record from the matching list and reload
 * its party with LetturaClifor. Both set swModificaQuadro and put focus in the section's view. The
 * Aggiorna and Cancella methods act on whatever the SpesometroXXCorrente property then holds:
 * Aggiorna validates it, copies the chosen party's name onto it, saves it through provider and
 * keeps the in-memory list in step, while Cancella deletes it after confirmation. A successful
 * save or delete replaces the working record with a blank one and calls clcFrontespizio, while a
 * validation failure shows a stop message and leaves the record as it is.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using ComunicazionePolivalente.Model;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Main;
using Libreria;
using ComunicazionePolivalente.DataAccess;
using LibreriaPDF;
using System.Windows.Media.Effects;
using ComunicazionePolivalente;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Validates and saves the FA record. The two sides are checked separately: a side whose
        /// operation count is nonzero must also carry at least one nonzero amount among its five
        /// totals. For example, NumeroOperazioniAttive = 3 with all active totals null or zero
        /// blocks the save, while a side whose count is zero or null is not checked at all.
        /// </summary>
        public void AggiornaFA()
        {
            // Starts as true and is only cleared by a failed check. Both sides are evaluated
            // before the message, so a single warning covers a failure on either side or on both.
            bool swSalva = true;

            // The active amounts are only examined when there is a nonzero active operation count.
            if (!FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.NumeroOperazioniAttive))
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.AttiveTotaleOperazioni) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.AttiveTotaleImposta) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.AttiveOperazioniIvaNonEsposta) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.AttiveNoteVariazioneDebito) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.AttiveImpostaNoteVariazioneDebito))
                    swSalva = false;
            }

            // Same rule for the passive side, which uses the credit-note fields instead of the
            // debit-note fields.
            if (!FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.NumeroOperazioniPassive))
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.PassiveTotaleOperazioni) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.PassiveTotaleImposta) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.PassiveOperazioniIvaNonEsposta) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.PassiveNoteVariazioneCredito) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.PassiveImpostaNoteVariazioneCredito))
                    swSalva = false;
            }

            if (!swSalva)
            {
                MessageBox.Show("ATTENZIONE !!!, Imputare almeno un importo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // The selected customer or supplier's name is copied onto the record before it is
            // added or saved, so the stored row carries it.
            SpesometroFACorrente.RagionprineVane = CliforCorrente.RagionprineVane;
            // An Id of 0 marks a record not yet stored, so only new records are appended to the
            // communication's FA list. An existing record keeps its place in the list.
            if (SpesometroFACorrente.Id == 0) SpesometroCorrente.ListaQuadroFA.Add(SpesometroFACorrente);
            // When the provider reports failure, the method stops with the working record still
            // loaded, so the user can correct it and save again.
            if (!provider.AggiornaFA(SpesometroFACorrente)) return;

            // A fresh empty record replaces the saved one, so the next entry starts from blank
            // values.
            SpesometroFACorrente = new Spesometrofa();

            // clcFrontespizio is called last, after the list already includes the change.
            clcFrontespizio();
        }

        public void CancellaFA()
        {
            // The default result is No, so dismissing with the default declines. The record is
            // taken out of the list only after the provider reports a successful delete.
            if (MessageBox.Show("Confermi la cancellazione?",InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning,MessageBoxResult.No ) == MessageBoxResult.No) return;
            if (!provider.CancellaFA(SpesometroFACorrente)) return;
            SpesometroCorrente.ListaQuadroFA.Remove(SpesometroFACorrente);
            SpesometroFACorrente = new Spesometrofa();
            clcFrontespizio();
        }

        /// <summary>
        /// Prepares a blank SA record linked to the current communication, clears the selected
        /// party by assigning an empty ClientiFornitori, and moves focus to the party combo.
        /// </summary>
        public void NuovoSA()
        {
            SpesometroSACorrente = new Spesometrosa();
            SpesometroSACorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;
            UCCPSA.cmbClifor.Focus();
        }

        /// <summary>
        /// First throws InvalidOperationException if no SA record in the list has the given Id.
        /// LetturaClifor is told the section code "SA" while loading the record's party.
        /// </summary>
        public void ModificaSA(int Idspesometrosa)
        {
            SpesometroSACorrente = SpesometroCorrente.ListaQuadroSA.First(x => x.Id == Idspesometrosa);
            LetturaClifor(SpesometroSACorrente.IdClifor, "SA");

            swModificaQuadro = true;
            UCCPSA.cmbClifor.Focus();
        }

        public void AggiornaSA()
        {
            // The save is refused only when both the count and the amount are null or zero. For
            // example, NumeroOperazioni = 2 with ImportoComplessivo null passes.
            if (FunzioniNumeriche.IsNullOrZero(SpesometroSACorrente.NumeroOperazioni) &&  FunzioniNumeriche.IsNullOrZero(SpesometroSACorrente.ImportoComplessivo))
                MessageBox.Show("ATTENZIONE !!!, Imputare numero operazioni ed importo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            else
            {
                SpesometroSACorrente.RagionprineVane = CliforCorrente.RagionprineVane;
                // New records (Id 0) are appended before the provider call, using the same pattern
                // as the FA save.
                if (SpesometroSACorrente.Id == 0) SpesometroCorrente.ListaQuadroSA.Add(SpesometroSACorrente);
                if (!provider.AggiornaSA(SpesometroSACorrente)) return;

                SpesometroSACorrente = new Spesometrosa();

                clcFrontespizio();
            }
        }

        public void CancellaSA()
        {
            // Confirm, delete through the provider, then remove from the list, in that order. A
            // refused confirmation or a failed delete leaves both the list and the working record
            // untouched.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaSA(SpesometroSACorrente)) return;
            SpesometroCorrente.ListaQuadroSA.Remove(SpesometroSACorrente);
            SpesometroSACorrente = new Spesometrosa();
            clcFrontespizio();
        }

        /// <summary>
        /// Besides the blank BL record, sets the two flags swQuadroBL and swQuadroBLNoResidenti
        /// from the communication's TipoSpesometro before focusing the party combo.
        /// </summary>
        public void NuovoBL()
        {
            SpesometroBLCorrente = new Spesometrobl();
            SpesometroBLCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;

            // For types U and A, swQuadroBL is off and swQuadroBLNoResidenti is on. For B it is
            // the reverse. For S, and for any value not listed, both flags keep whatever they held
            // before.
            switch(SpesometroCorrente.TipoSpesometro)
            {
                case "U":
                case "A":
                    swQuadroBL = false;
                    swQuadroBLNoResidenti = true;
                    break;
                case "B":
                    swQuadroBL = true;
                    swQuadroBLNoResidenti = false;
                    break;
                case "S":
                    break;
            }

            UCCPBL.cmbClifor.Focus();
        }

        /// <summary>
        /// Loads the chosen BL record and applies the same TipoSpesometro switch as NuovoBL, so
        /// editing shows the same flag state as creating. First throws if the Id is not in
        /// ListaQuadroBL.
        /// </summary>
        public void ModificaBL(int Idspesometrobl)
        {
            SpesometroBLCorrente = SpesometroCorrente.ListaQuadroBL.First(x => x.Id == Idspesometrobl);
            LetturaClifor(SpesometroBLCorrente.IdClifor, "BL");

            swModificaQuadro = true;

            switch (SpesometroCorrente.TipoSpesometro)
            {
                case "U":
                case "A":
                    swQuadroBL = false;
                    swQuadroBLNoResidenti = true;
                    break;
                case "B":
                    swQuadroBL = true;
                    swQuadroBLNoResidenti = false;
                    break;
                case "S":
                    break;
            }

            UCCPBL.cmbClifor.Focus();
        }

        /// <summary>
        /// Runs two independent checks. A record marked swNonResidente needs either an active or a
        /// passive amount, and a record marked swAcquistiNonResidente needs a passive amount. When
        /// both flags are set, both checks apply. For example, swNonResidente with AttiveImporto 0
        /// and PassiveImporto 100 passes the first check.
        /// </summary>
        public void AggiornaBL()
        {
            if (SpesometroBLCorrente.swNonResidente == true)
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroBLCorrente.AttiveImporto) && FunzioniNumeriche.IsNullOrZero(SpesometroBLCorrente.PassiveImporto))
                {
                    MessageBox.Show("ATTENZIONE !!!, Imputare un importi nella sezione attiva", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }
            // Reached only when the first check passed or did not apply, so at most one warning is
            // shown per attempt.
            if (SpesometroBLCorrente.swAcquistiNonResidente == true)
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroBLCorrente.PassiveImporto))
                {
                    MessageBox.Show("ATTENZIONE !!!, Imputare un importi nella sezione passiva", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }

            SpesometroBLCorrente.RagionprineVane = CliforCorrente.RagionprineVane;
            if (SpesometroBLCorrente.Id == 0) SpesometroCorrente.ListaQuadroBL.Add(SpesometroBLCorrente);
            if (!provider.AggiornaBL(SpesometroBLCorrente)) return;
            SpesometroBLCorrente = new Spesometrobl();
            // After a successful save, both BL flags are cleared together with the working record.
            // The cancel path leaves them as NuovoBL or ModificaBL set them.
            swQuadroBL = false;
            swQuadroBLNoResidenti = false;
            clcFrontespizio();
        }

        public void CancellaBL()
        {
            // Same confirm, delete, remove and reset sequence as the other sections.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaBL(SpesometroBLCorrente)) return;
            SpesometroCorrente.ListaQuadroBL.Remove(SpesometroBLCorrente);
            SpesometroBLCorrente = new Spesometrobl();
            clcFrontespizio();
        }
        

        /// <summary>
        /// Starts a new SE record tied to the current communication and moves focus to the party
        /// combo.
        /// </summary>
        public void NuovoSE()
        {
            SpesometroSECorrente = new Spesometrose();
            SpesometroSECorrente.IdSpesometro = SpesometroCorrente.Id;
            // No party is preselected here. The save reads CliforCorrente.RagionprineVane, so a
            // customer or supplier must be chosen in the combo before saving.
            CliforCorrente = null;
            swModificaQuadro = true;

            UCCPSE.cmbClifor.Focus();
        }

        /// <summary>
        /// Looks up the SE record whose Id matches the argument. First throws if there is none. The
        /// party is reloaded with section code "SE".
        /// </summary>
        public void ModificaSE(int Idspesometrobl)
        {
            SpesometroSECorrente = SpesometroCorrente.ListaQuadroSE.First(x => x.Id == Idspesometrobl);
            LetturaClifor(SpesometroSECorrente.IdClifor, "SE");

            swModificaQuadro = true;

            UCCPSE.cmbClifor.Focus();
        }

        /// <summary>
        /// Checks run in a fixed order and only the first failure is reported: registration date
        /// present, then an amount or a tax present, then the registration year equal to
        /// SpesometroCorrente.Anno. For example, a registration year one less than Anno is rejected
        /// even when the amounts are filled in.
        /// </summary>
        public void AggiornaSE()
        {
            if (FunzioniNumeriche.IsNullOrZero(SpesometroSECorrente.DataRegistrazione))
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione obbligatoria", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
                if (FunzioniNumeriche.IsNullOrZero(SpesometroSECorrente.Importo) &&
                    FunzioniNumeriche.IsNullOrZero(SpesometroSECorrente.Imposta))
                {
                    MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                }
                else
                    if (SpesometroSECorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    {
                        MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    }
                    else
                    {
                        ctrImposta(SpesometroSECorrente.Importo, SpesometroSECorrente.Imposta);
                        SpesometroSECorrente.RagionprineVane = CliforCorrente.RagionprineVane;
                        if (SpesometroSECorrente.Id == 0) SpesometroCorrente.ListaQuadroSE.Add(SpesometroSECorrente);

                        // As elsewhere, a new record is already in ListaQuadroSE before this call,
                        // and a false result returns without resetting the form.
                        if (!provider.AggiornaSE(SpesometroSECorrente)) return;
                        SpesometroSECorrente = new Spesometrose();
                        clcFrontespizio();
                    }
        }

        public void CancellaSE()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaSE(SpesometroSECorrente)) return;
            SpesometroCorrente.ListaQuadroSE.Remove(SpesometroSECorrente);
            SpesometroSECorrente = new Spesometrose();
            clcFrontespizio();
        }

        /// <summary>
        /// Like NuovoSE, clears the selected party to null rather than to an empty object, so a
        /// party must be picked before AggiornaTU reads its name.
        /// </summary>
        public void NuovoTU()
        {
            SpesometroTUCorrente = new Spesometrotu();
            SpesometroTUCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = null;
            swModificaQuadro = true;

            UCCPTU.cmbClifor.Focus();
        }

        /// <summary>
        /// Looks up the TU record by Id in ListaQuadroTU, where First throws if none matches, and
        /// reloads its party with section code "TU".
        /// </summary>
        public void ModificaTU(int Idspesometrobl)
        {
            SpesometroTUCorrente = SpesometroCorrente.ListaQuadroTU.First(x => x.Id == Idspesometrobl);
            LetturaClifor(SpesometroTUCorrente.IdClifor, "TU");

            swModificaQuadro = true;

            UCCPTU.cmbClifor.Focus();
        }

        /// <summary>
        /// Exactly one of the registration date and the document date must be set, and its year
        /// must equal Anno. After that an amount or a tax is required, and finally an empty
        /// NumeroFattura requires a nonzero Importo. For example, an empty invoice number with
        /// Importo 0 and Imposta 22 passes the amount-or-tax check but is stopped at the
        /// invoice-number check.
        /// </summary>
        public void AggiornaTU()
        {
            if (FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataDocumento))
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataDocumento))
                {
                    MessageBox.Show("ATTENZIONE !!! Data registrazione/documento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                }
            }
            else
            {
                // In this branch at least one date is set. Both set is rejected, so the steps
                // below see exactly one.
                if (!FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataDocumento))
                {
                    MessageBox.Show("ATTENZIONE !!! Indicare o data registrazione o datadocumento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                }
                else
                {
                    // The registration year is compared only when the registration date is the one
                    // given.
                    if (!FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataRegistrazione) && SpesometroTUCorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    {
                        MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    }
                    else
                    {
                        // The document year is compared only when the registration date is empty.
                        // After the previous checks, that means the document date is the one
                        // given.
                        if (FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.DataDocumento) && SpesometroTUCorrente.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                        {
                            MessageBox.Show("ATTENZIONE !!! anno data di documento <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        }
                        else
                        {
                            if (FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.Importo) && FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.Imposta))
                            {
                                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                            }
                            else
                            {
                                ctrImposta(SpesometroTUCorrente.Importo, SpesometroTUCorrente.Imposta);
                                // Without an invoice number, a tax-only record is not accepted:
                                // Importo itself must be nonzero.
                                if (String.IsNullOrEmpty(SpesometroTUCorrente.NumeroFattura) &&
                                    FunzioniNumeriche.IsNullOrZero(SpesometroTUCorrente.Importo))
                                {
                                    MessageBox.Show("ATTENZIONE !!! In assegno del numero fattura , importo > 0", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                    return;
                                }
                                else
                                {
                                    // The save sequence is the same as in the other sections: copy
                                    // the party name, append if new, persist, then reset and
                                    // recompute.
                                    SpesometroTUCorrente.RagionprineVane = CliforCorrente.RagionprineVane;
                                    if (SpesometroTUCorrente.Id == 0) SpesometroCorrente.ListaQuadroTU.Add(SpesometroTUCorrente);
                                    if (!provider.AggiornaTU(SpesometroTUCorrente)) return;
                                    SpesometroTUCorrente = new Spesometrotu();
                                    clcFrontespizio();
                                }
                            }
                        }
                    }
                }
            }
        }

        public void CancellaTU()
        {
            // Confirm with No as default, delete through the provider, then remove the record from
            // ListaQuadroTU only on success.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaTU(SpesometroTUCorrente)) return;
            SpesometroCorrente.ListaQuadroTU.Remove(SpesometroTUCorrente);
            SpesometroTUCorrente = new Spesometrotu();
            clcFrontespizio();
        }


        /// <summary>
        /// Creates a blank FE record with an empty party and puts focus on the summary-document
        /// checkbox cbxRiepilogativo rather than on a party combo.
        /// </summary>
        public void NuovoFE()
        {
            SpesometroFECorrente = new Spesometrofe();
            SpesometroFECorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;
            
            UCCPFE.cbxRiepilogativo.Focus();
        }

        /// <summary>
        /// Loads the FE record with the given Id, where First throws if it is absent, reloads its
        /// party with code "FE" and focuses cbxRiepilogativo.
        /// </summary>
        public void ModificaFE(int Idspesometrofe)
        {
            SpesometroFECorrente = SpesometroCorrente.ListaQuadroFE.First(x => x.Id == Idspesometrofe);
            LetturaClifor(SpesometroFECorrente.IdClifor,"FE");

            swModificaQuadro = true;

            UCCPFE.cbxRiepilogativo.Focus();
        }

        /// <summary>
        /// Validates in order and reports only the first failure. Exactly one date must be given
        /// and its year must equal Anno. Then an amount or a tax is required. Autofattura is
        /// refused together with any NoleggioLeasing text or with a summary document. Finally
        /// NumeroFattura is mandatory. Only a record that passes every step is saved.
        /// </summary>
        public void AggiornaFE()
        {
            if(FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataRegistrazione) &&
               FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataDocumento))
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione/documento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // Both dates present is rejected. Since the previous branch excluded both being
                // empty, the later checks work with exactly one date.
                if(!FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataRegistrazione) &&
                   !FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataDocumento))
                {
                    MessageBox.Show("ATTENZIONE !!! Indicare o data registrazione o datadocumento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                }
                else
                {
                    if (!FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataRegistrazione) && SpesometroFECorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    {
                        MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    
                    }
                    else
                    {
                        // The document year is checked only when the document date is the single
                        // date provided.
                        if(FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataRegistrazione)  && !FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.DataDocumento )&& SpesometroFECorrente.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                        {
                            MessageBox.Show("ATTENZIONE !!! anno data di documento <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

                        }
                        else
                        {
                            if(FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.Importo) && FunzioniNumeriche.IsNullOrZero(SpesometroFECorrente.Imposta))
                            {
                                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                            }
                            else
                            {
                                // Any non-empty NoleggioLeasing string counts, whatever its
                                // content.
                                if(SpesometroFECorrente.swAutoFattura==true && !String.IsNullOrEmpty(SpesometroFECorrente.NoleggioLeasing))
                                {
                                    MessageBox.Show("ATTENZIONE !!! non indicare autofattura per noleggio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

                                }
                                else
                                {
                                    if (SpesometroFECorrente.swDocumentoRiepilogativo==true && SpesometroFECorrente.swAutoFattura==true)
                                    {
                                        MessageBox.Show("ATTENZIONE !!! non indicare autofattura per documenti riepilogativi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

                                    }
                                    else
                                    {
                                        if (String.IsNullOrEmpty(SpesometroFECorrente.NumeroFattura))
                                        {
                                            MessageBox.Show("ATTENZIONE !!! Numero fattura obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                        }
                                        else
                                        {
                                            // When VAT is marked as not shown, Imposta is cleared
                                            // before ctrImposta and the save, so a tax typed
                                            // earlier is not stored. This happens after the
                                            // amount-or-tax check has already run.
                                            if (SpesometroFECorrente.swIvaNonEsposta == true)
                                                SpesometroFECorrente.Imposta = null;
                                            ctrImposta(SpesometroFECorrente.Importo, SpesometroFECorrente.Imposta);
                                            SpesometroFECorrente.RagionprineVane = CliforCorrente.RagionprineVane;
                                            if (SpesometroFECorrente.Id == 0) SpesometroCorrente.ListaQuadroFE.Add(SpesometroFECorrente);

                                            if (!provider.AggiornaFE(SpesometroFECorrente)) return;
                                            SpesometroFECorrente = new Spesometrofe();
                                            clcFrontespizio();
                                        }
                                    }
                                }
                            }
                        }

                    }
                }
            }
        }

        public void CancellaFE()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The record leaves ListaQuadroFE only after the provider confirms the delete.
            if(!provider.CancellaFE(SpesometroFECorrente)) return;
            SpesometroCorrente.ListaQuadroFE.Remove(SpesometroFECorrente);
            SpesometroFECorrente = new Spesometrofe();
            clcFrontespizio();
        }

        /// <summary>
        /// Same setup as NuovoFE for the FR section, including focus on cbxRiepilogativo.
        /// </summary>
        public void NuovoFR()
        {
            SpesometroFRCorrente = new Spesometrofr();
            SpesometroFRCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;

            UCCPFR.cbxRiepilogativo.Focus();
        }

        /// <summary>
        /// Finds the FR record by Id, where First throws if it is missing, and reloads its party
        /// with code "FR".
        /// </summary>
        public void ModificaFR(int Idspesometrofe)
        {
            SpesometroFRCorrente = SpesometroCorrente.ListaQuadroFR.First(x => x.Id == Idspesometrofe);
            LetturaClifor(SpesometroFRCorrente.IdClifor, "FR");

            swModificaQuadro = true;

            UCCPFR.cbxRiepilogativo.Focus();
        }

        /// <summary>
        /// Unlike FE, FR accepts only a registration date, and its year must equal Anno. Then an
        /// amount or a tax is required, and autofattura is refused when combined with reverse
        /// charge or with a summary document. The else-if chain stops at the first failing rule.
        /// </summary>
        public void AggiornaFR()
        {
            if (FunzioniNumeriche.IsNullOrZero(SpesometroFRCorrente.DataRegistrazione))
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione obbligatoria", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
                 if (SpesometroFRCorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

            }
            else
            if (FunzioniNumeriche.IsNullOrZero(SpesometroFRCorrente.Importo) && FunzioniNumeriche.IsNullOrZero(SpesometroFRCorrente.Imposta))
            {
                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
                 if (SpesometroFRCorrente.swAutoFattura == true && SpesometroFRCorrente.swReverseCharge == true)
            {
                MessageBox.Show("ATTENZIONE !!! non indicare autofattura con reverse-charge", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

            }
            else
            if (SpesometroFRCorrente.swDocumentoRiepilogativo == true && SpesometroFRCorrente.swAutoFattura == true)
            {
                MessageBox.Show("ATTENZIONE !!! non indicare autofattura per documenti riepilogativi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);

            }
            else
            {
                // As in FE, a set swIvaNonEsposta empties Imposta just before the save.
                if (SpesometroFRCorrente.swIvaNonEsposta == true)
                    SpesometroFRCorrente.Imposta = null;
                ctrImposta(SpesometroFRCorrente.Importo, SpesometroFRCorrente.Imposta);
                SpesometroFRCorrente.RagionprineVane = CliforCorrente.RagionprineVane;
                if (SpesometroFRCorrente.Id == 0) SpesometroCorrente.ListaQuadroFR.Add(SpesometroFRCorrente);
                if (!provider.AggiornaFR(SpesometroFRCorrente)) return;
                SpesometroFRCorrente = new Spesometrofr();
                clcFrontespizio();
            }
        }

        public void CancellaFR()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Failed provider deletes return early, leaving the list and the working record
            // unchanged.
            if (!provider.CancellaFR(SpesometroFRCorrente)) return;
            SpesometroCorrente.ListaQuadroFR.Remove(SpesometroFRCorrente);
            SpesometroFRCorrente = new Spesometrofr();
            clcFrontespizio();
        }

        /// <summary>
        /// Starts a blank NE record linked to the current communication, resets the party to an
        /// empty ClientiFornitori, sets swModificaQuadro and focuses the NE party combo.
        /// </summary>
        public void NuovoNE()
        {
            SpesometroNECorrente = new Spesometrone();
            SpesometroNECorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;
            UCCPNE.cmbClifor.Focus();
        }

    }
}
