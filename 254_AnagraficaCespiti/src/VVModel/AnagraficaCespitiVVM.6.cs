/*
 * Handles the asset quota list and the setup of the asset register print. StampaQuote builds
 * report parameters from the current company and shows a report of ListaQuoteModifica.
 * ModificaQuota stores the chosen quota in CespiteModifica. AggiornaQuota and CancellaQuota then
 * find each movement linked to that quota in ListaCespiti, update or delete it through provider,
 * keep the asset's in-memory movement list in step, and clear CespiteModifica. So ModificaQuota
 * must run first, or those two return without acting. LibroCespiti resets the register print
 * options, gathers the groups used by the loaded assets and opens the register page.
 */
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using Controlli;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        internal void StampaQuote()
        {
            // The company's registry record supplies the address, locality and VAT number report
            // parameters.
            var anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<Main.ParametriReport> listaParametri = new List<Main.ParametriReport>();
            Main.ParametriReport pr = new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane };
            listaParametri.Add(pr);
            pr = new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo };
            listaParametri.Add(pr);
            pr = new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita };
            listaParametri.Add(pr);
            pr = new Main.ParametriReport { Nome = "PartitaIvaAzienda", Valore = "Partita IVA " + anagrafica.PartitaIva };
            listaParametri.Add(pr);
            // LINQ OrderBy is stable, so sorting by Codice and then by Voce orders by Voce with
            // Codice as tie-break. For example, (Voce 2, B), (Voce 1, C), (Voce 1, A) becomes (1,
            // A), (1, C), (2, B).
            ListaQuoteModifica = new ObservableCollection<QuoteModifica>(ListaQuoteModifica.OrderBy(c => c.Codice));
            ListaQuoteModifica = new ObservableCollection<QuoteModifica>(ListaQuoteModifica.OrderBy(x => x.Voce));
            Main.ElsatixRepo rr = new Main.ElsatixRepo("AnagraficaCespiti", ListaQuoteModifica, "AnagraficaCespitiQuote.rdlc", listaParametri);
            rr.Show();
        }
        internal void ModificaQuota(QuoteModifica quota)
        {
            CespiteModifica = quota;
        }

        internal void AggiornaQuota()
        {
            if (CespiteModifica == null) return;
            #region ammortamento
            // An IdFondo of 0 means no depreciation movement is linked to this quota, so the step
            // is skipped.
            if (CespiteModifica.IdFondo != 0)
            {
                // First throws if the asset code or the movement id is not in the loaded lists.
                CespiteMovimentoCorrente = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice).ListaMovimenti.
                        First(x => x.Id == CespiteModifica.IdFondo);
                // A zero fund amount deletes the movement rather than storing a zero value. The
                // movement is removed both through provider and from the asset's ListaMovimenti so
                // the screen matches the database.
                if (CespiteModifica.Fondo == 0)
                {
                    provider.CancellaCespiteMovimento(CespiteMovimentoCorrente);
                    Cespitianagrafica cespite = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice);
                    cespite.ListaMovimenti.Remove(CespiteMovimentoCorrente);
                }
                else
                {
                    // For the depreciation movement, the quota's type, rate and amount are all
                    // copied before saving.
                    CespiteMovimentoCorrente.TipoMovimento = CespiteModifica.TipoQuota;
                    CespiteMovimentoCorrente.Aliquota = CespiteModifica.Aliquota;
                    CespiteMovimentoCorrente.ValoreMovimento = CespiteModifica.Fondo;
                    provider.AggiornaCespiteMovimento(CespiteMovimentoCorrente);
                }
            }
            #endregion
            #region non deducibile
            // Handled independently of the depreciation block, so a quota may update one movement
            // and delete the other.
            if (CespiteModifica.IdNonDeducibile != 0)
            {
                CespiteMovimentoCorrente = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice).ListaMovimenti.
                        First(x => x.Id == CespiteModifica.IdNonDeducibile);
                if (CespiteModifica.NonDeducibile == 0)
                {
                    provider.CancellaCespiteMovimento(CespiteMovimentoCorrente);
                    Cespitianagrafica cespite = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice);
                    cespite.ListaMovimenti.Remove(CespiteMovimentoCorrente);
                }
                else
                {
                    // Only the amount is copied for the non-deductible movement; bridator type and rate
                    // stay as they were.
                    CespiteMovimentoCorrente.ValoreMovimento = CespiteModifica.NonDeducibile;
                    provider.AggiornaCespiteMovimento(CespiteMovimentoCorrente);
                }
            }
            #endregion
            // Clearing the selection ends the edit; a repeated call returns at the null check.
            CespiteModifica = null;
        }

        internal void CancellaQuota()
        {
            if (CespiteModifica == null) return;
            #region ammortamento
            // Unlike AggiornaQuota, every linked movement is deleted whatever its amount.
            if (CespiteModifica.IdFondo != 0)
            {
                CespiteMovimentoCorrente = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice).ListaMovimenti.
                        First(x => x.Id == CespiteModifica.IdFondo);
                provider.CancellaCespiteMovimento(CespiteMovimentoCorrente);
                Cespitianagrafica cespite = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice);
                cespite.ListaMovimenti.Remove(CespiteMovimentoCorrente);
            }
            #endregion
            #region non deducibile
            if (CespiteModifica.IdNonDeducibile != 0)
            {
                CespiteMovimentoCorrente = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice).ListaMovimenti.
                        First(x => x.Id == CespiteModifica.IdNonDeducibile);
                provider.CancellaCespiteMovimento(CespiteMovimentoCorrente);
                Cespitianagrafica cespite = ListaCespiti.First(x => x.CodiceCespite == CespiteModifica.Codice);
                cespite.ListaMovimenti.Remove(CespiteMovimentoCorrente);
            }
            #endregion
            CespiteModifica = null;
        }

        internal void LibroCespiti()
        {
            // The register defaults to the year before the current financial year; .Value throws
            // if EsercizioCorrente is null.
            AnnoRegistro = (AziendaCorrente.EsercizioCorrente - 1).Value;
            TipoStampaRegistro = "P";
            SaltoPaginaVoceRegistro = true;
            IdVoceRegistro = null;
            BeniVendutiStampa = null;
            swSoloAcquistiAnno = false;
            swSenzaSuddivisioneAnno = false;
            // Collects each group once, in the order its first asset appears in ListaCespiti.
            // First throws if an asset's IdVoce has no entry in ListaCespitiGruppiVoci.
            ListaVociStampa = new ObservableCollection<Cespitigruppi>();
            foreach (Cespitianagrafica item in ListaCespiti)
            {
                if (ListaVociStampa.FirstOrDefault(x => x.IdVoce == item.IdVoce) == null)
                    ListaVociStampa.Add(ListaCespitiGruppiVoci.First(x => x.IdVoce == item.IdVoce));

            }
            // The main panel is disabled while the register page is shown.
            Pannello.IsEnabled = false;
            Libreria.InfoPage.VediPage<UCAnagraficaCespitiRegistro>(ListaUC, this);

        }
    }
}
