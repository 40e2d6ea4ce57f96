using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Venditabanco.Model;
using LibreriaContabilita.Model;
using LibreriaContabilita;
using System.Linq;
using LibreriaMagazzino;
using System.Collections.ObjectModel;
using Main;
using System.Windows.Documents;
using Controlli;
using StampeGrafiche;
using GestioneAnagrafica;
using static LibreriaMagazzino.Varie;
using Venditabanco.DataAccess;
namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {
        #region "Comandi del venditabanco"
        // "Sezione chiusura"
        internal void SalvaChiusura()
        {
            // In swUsername mode closings can only be viewed and printed, so saving and inserting
            // a breakdown are refused.
            if (swUsername)
                MessageBox.Show("Chiusura non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                // The default button is Yes here. When deleting, the default is No.
                if (MessageBox.Show("Confermi il salvatagio della chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;

                provider.AggiornaChiusura(ChiusuraTotali);
            }
        }
        internal void Distinta()
        {
            if (swUsername)
                MessageBox.Show("Distinta non inseribile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                WPFVenditabancoDistintaChiusura f = new WPFVenditabancoDistintaChiusura(this);
                f.ShowDialog();
            }
        }
        internal void ModificaChiusura(Venditabancochiusure vbc)
        {
            ChiusuraTotali = vbc;
        }
        internal void CancellaChiusura()
        {
            // Id 0 is a closing that was never saved, so there is nothing to delete.
            if (ChiusuraTotali.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione della chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    provider.CancellaChiusura(ChiusuraTotali.Id);
                    // After the delete, the closing is rebuilt through ChiusuraCassa so the screen
                    // no longer shows the deleted record.
                    ChiusuraCassa();
                }
            }
        }
        internal void StampaChiusure()
        {
            ListaChiusure = new ObservableCollection<Venditabancochiusure>();

            if (swUsername)
            {
                ListaChiusure = provider.LeggiChiusure(DataLavoro, Username);
                foreach (var itemm in ListaChiusure)
                {
                    itemm.ListaIncassi = provider.LeggiIncassi(DataLavoro, itemm.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                    itemm.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, itemm.OraChiusura, "", "", swCancellati);
                    itemm.ListaReparti = provider.LeggiReparti(DataLavoro, itemm.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                }
            }
            else
            {
                // Formatting with "##########" prints no digit for a zero Id. A single unsaved
                // closing is therefore given Id 1, so the child rows below get the same key "1" as
                // their parent.
                if (ChiusuraTotali.Id == 0) ChiusuraTotali.Id = 1;
                ListaChiusure.Add(ChiusuraTotali);
            }

            ObservableCollection<Model.StampaChiusure> listachiusure = new ObservableCollection<Model.StampaChiusure>();
            ObservableCollection<Model.StampaIncassi> listaincassi = new ObservableCollection<Model.StampaIncassi>();
            ObservableCollection<Model.StampaMovimenti> listamovimenti = new ObservableCollection<Model.StampaMovimenti>();
            ObservableCollection<Model.StampaReparti> listareparti = new ObservableCollection<Model.StampaReparti>();
            foreach (var item in ListaChiusure)
            {
                StampaChiusure valoreC = new StampaChiusure();
                GestioneDB.CopiaProprieta(item, valoreC);

                // Each printed total is the cash part plus the PE part of the same figure.
                valoreC.Apertura = FunzioniNumeriche.AggiungiValore(item.AperturaContanti, item.AperturaPE);
                valoreC.TotaleIncassi = FunzioniNumeriche.AggiungiValore(item.TotaleIncassiContanti, item.TotaleIncassiPE);
                valoreC.Prelievi = FunzioniNumeriche.AggiungiValore(item.PrelieviContanti, item.PrelieviPE);
                valoreC.Versamenti = FunzioniNumeriche.AggiungiValore(item.VersamentiContanti, item.VersamentiPE);
                valoreC.SaldoCassa = FunzioniNumeriche.AggiungiValore(item.SaldoCassaContanti, item.SaldoCassaPE);
                valoreC.FondoCassa = FunzioniNumeriche.AggiungiValore(item.FondoCassaContanti, item.FondoCassaPE);
                // The time is printed as zero-padded "HH:mm:ss", for example 9:05:03 becomes
                // "09:05:03".
                valoreC.OraChiusura = item.OraChiusura.Hours.ToString("00") + ":" + item.OraChiusura.Minutes.ToString("00") + ":" + item.OraChiusura.Seconds.ToString("00");

                listachiusure.Add(valoreC);

                foreach (var itemi in item.ListaIncassi)
                {
                    StampaIncassi newitemi = new StampaIncassi();
                    GestioneDB.CopiaProprieta(itemi, newitemi);
                    // The child rows carry the parent closing's Id as text, for example 42 becomes
                    // "42". This is the only value that ties an income, movement or department row
                    // to bridator closing in the report.
                    newitemi.Id = item.Id.ToString("##########");
                    listaincassi.Add(newitemi);
                }
                foreach (var itemm in item.ElencoMovimenti)
                {
                    StampaMovimenti newitemm = new StampaMovimenti();
                    GestioneDB.CopiaProprieta(itemm, newitemm);
                    // OraRegistrazione is read with .Value, so a movement with no registration
                    // time throws here.
                    newitemm.OraRegistrazione = itemm.OraRegistrazione.Value.Hours.ToString("00") + ":" + itemm.OraRegistrazione.Value.Minutes.ToString("00");
                    // First throws if a movement refers to a payment type that is not in
                    // ListaTipiIncasso.
                    newitemm.TipoIncasso = ListaTipiIncasso.First(x => x.Id == itemm.IdTipoIncasso).Descrizione;
                    // Withdrawals ("P") are stored as positive amounts and turned negative here,
                    // so the report can add them directly to deposits. This must run before the
                    // cancelled check, so the description shows the signed amount.
                    if (newitemm.TipoMovimento == "P")
                        newitemm.Importo = itemm.Importo * -1;
                    // A cancelled movement ("C") is still listed. Bridator amount moves into the
                    // description and Importo is set to 0, so the movement adds nothing to the
                    // totals.
                    if (newitemm.swStato == "C")
                    {
                        newitemm.DescrizioneMovimento = newitemm.DescrizioneMovimento.TrimEnd() + " importo:" + newitemm.Importo.ToString();
                        newitemm.Importo = 0;
                    }
                    newitemm.Id = item.Id.ToString("##########");
                    listamovimenti.Add(newitemm);
                }
                foreach (var itemr in item.ListaReparti)
                {
                    // AliquotaIVA is written back onto the source department before it is copied.
                    // First throws for a VAT code that is not in ListaCodiciIva.
                    itemr.AliquotaIVA = ListaCodiciIva.First(x => x.Codice == itemr.CodiceIVA).Aliquota;
                    StampaReparti newitemr = new StampaReparti();
                    GestioneDB.CopiaProprieta(itemr, newitemr);
                    newitemr.Id = item.Id.ToString("##########");
                    listareparti.Add(newitemr);
                }
            }
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DataChiusura";
            par1.Valore = DataLavoro.ToShortDateString();
            listaParametri.Add(par1);

            List<object> listaReport = new List<object>();
            listaReport.Add(listachiusure);
            listaReport.Add(listaincassi);
            listaReport.Add(listamovimenti);
            listaReport.Add(listareparti);

            // The subreport names follow the same order as the child datasets added after
            // listachiusure.
            ObservableCollection<object> listasottore = new ObservableCollection<object>
            {
                "VenditabancoIncassi",
                "VenditabancoChiusuraMovimenti",
                "VenditabancoReparti"
            };
            // The flag and the subreport list are passed because this report has subreports. The
            // movements report further down uses the simpler call without them.
            ElsatixRepo f = new ElsatixRepo("Venditabanco", listaReport, "VenditabancoChiusure.rdlc", listaParametri, true, listasottore);
            f.Show();
        }
        internal void Stampariepilogativa()
        {
            // The summary has no movement list, so listareparti is the third dataset and only two
            // subreport names are given.
            ListaChiusure = provider.LeggiChiusureRiepilogo(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
            ObservableCollection<Model.StampaChiusure> listachiusure = new ObservableCollection<Model.StampaChiusure>();
            ObservableCollection<Model.StampaIncassi> listaincassi = new ObservableCollection<Model.StampaIncassi>();
            ObservableCollection<Model.StampaReparti> listareparti = new ObservableCollection<Model.StampaReparti>();
            foreach (var item in ListaChiusure)
            {
                StampaChiusure valoreC = new StampaChiusure();
                GestioneDB.CopiaProprieta(item, valoreC);
                listachiusure.Add(valoreC);
                foreach (var itemi in item.ListaIncassi)
                {
                    StampaIncassi newitemi = new StampaIncassi();
                    GestioneDB.CopiaProprieta(itemi, newitemi);
                    newitemi.Id = item.Id.ToString("##########");
                    listaincassi.Add(newitemi);
                }
                foreach (var itemr in item.ListaReparti)
                {
                    itemr.AliquotaIVA = ListaCodiciIva.First(x => x.Codice == itemr.CodiceIVA).Aliquota;
                    StampaReparti newitemr = new StampaReparti();
                    GestioneDB.CopiaProprieta(itemr, newitemr);
                    newitemr.Id = item.Id.ToString("##########");
                    listareparti.Add(newitemr);
                }
            }
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DataChiusura";
            par1.Valore = DataLavoro.ToShortDateString();
            listaParametri.Add(par1);

            List<object> listaReport = new List<object>();
            listaReport.Add(listachiusure);
            listaReport.Add(listaincassi);

            listaReport.Add(listareparti);

            ObservableCollection<object> listasottore = new ObservableCollection<object>
            {
                "VenditabancoIncassi",
                    "VenditabancoReparti"
            };

            ElsatixRepo f = new ElsatixRepo("Venditabanco", listaReport, "VenditabancoRiepilogo.rdlc", listaParametri, true, listasottore);
            f.Show();

        }
        //Movimenti
        internal void LeggiMovimenti()
        {
            // A null time and empty filters list every movement of the working day.
            ListaMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, null, "", "", swCancellati);
            MovimentoCorrente = new Venditabancomovimenti();
            swMovimento = false;
        }
        internal void NuovoMovimento()
        {
            MovimentoCorrente = new Venditabancomovimenti();
            MovimentoCorrente.Username = Username;
            MovimentoCorrente.DataMovimento = DataLavoro;
            // First throws if no payment type has PagamentoRegistratoreCassa equal to 1. That type
            // becomes the default for every new movement.
            MovimentoCorrente.IdTipoIncasso = ListaTipiIncasso.First(x => x.PagamentoRegistratoreCassa == 1).Id;
            swMovimento = true;
            UCVB.cmbTipoMovimento.Focus();
        }
        internal void ModificaMovimento(Venditabancomovimenti vbm)
        {
            MovimentoCorrente = vbm;
            swMovimento = true;
            UCVB.cmbTipoMovimento.Focus();
        }
        public void AggiornaMovimento()
        {
            bool swok = true;
            // If validation fails, the method returns without any message. A missing type, a zero
            // amount or an empty description leaves the movement unsaved.
            if (MovimentoCorrente == null) swok = false;
            else
            {
                if (MovimentoCorrente.IdTipoIncasso == 0) swok = false;
                if (MovimentoCorrente.Importo == 0M) swok = false;
                if (String.IsNullOrEmpty(MovimentoCorrente.DescrizioneMovimento)) swok = false;
            }
            if (swok)
            {
                // NumeroMovimento 0 marks a movement that has never been saved, and only then is a
                // new MOVCASSA number taken. A saved movement keeps bridator number and is marked "M"
                // as modified.
                if (MovimentoCorrente.NumeroMovimento == 0)
                    MovimentoCorrente.NumeroMovimento = Libreria.Varie.GetNumerazione("MOVCASSA", 0, 0, 0, 0, DocumentoMagazzinoCorrente.Codice, true);
                else
                    MovimentoCorrente.swStato = "M";
                provider.AggiornaMovimento(MovimentoCorrente);
                // Reloading resets MovimentoCorrente and leaves editing mode after each save.
                LeggiMovimenti();
            }
        }
        public void CancellaMovimento()
        {
            if (MovimentoCorrente.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // Cancelling never deletes the row. It sets the state to "C" and saves it, so
                    // the movement still appears in the printouts when cancelled movements are
                    // requested.
                    MovimentoCorrente.swStato = "C";
                    provider.AggiornaMovimento(MovimentoCorrente);
                    LeggiMovimenti();
                }
            }
        }
        internal void StampaMovimenti()
        {
            string u = Username;
            // An empty username passed to GetMovimenti covers all users in this mode. Cancelled
            // movements are always included, because true is passed in place of swCancellati.
            if (swUsername) u = string.Empty;
            ObservableCollection<Model.Venditabancomovimenti> listamovimenti = provider.GetMovimenti(u, DallaData, AllaData, null, "", "", true);
            ObservableCollection<Model.StampaMovimenti> stampamovimenti = new ObservableCollection<Model.StampaMovimenti>();
            foreach (var itemm in listamovimenti)
            {
                StampaMovimenti newitemm = new StampaMovimenti();
                GestioneDB.CopiaProprieta(itemm, newitemm);
                newitemm.OraRegistrazione = itemm.OraRegistrazione.Value.Hours.ToString("00") + ":" + itemm.OraRegistrazione.Value.Minutes.ToString("00");
                newitemm.TipoIncasso = ListaTipiIncasso.First(x => x.Id == itemm.IdTipoIncasso).Descrizione;
                if (newitemm.TipoMovimento == "P")
                    newitemm.Importo = newitemm.Importo * -1;
                if (newitemm.swStato == "C")
                {
                    newitemm.DescrizioneMovimento = newitemm.DescrizioneMovimento.TrimEnd() + " importo:" + newitemm.Importo.ToString();
                    newitemm.Importo = 0;
                }
                stampamovimenti.Add(newitemm);
            }
            // The sort runs after OraRegistrazione has become a zero-padded "HH:mm" string, so
            // sorting the text also gives time order, for example "09:05" before "10:00".
            stampamovimenti = new ObservableCollection<StampaMovimenti>(stampamovimenti.OrderBy(u => u.Username).ThenBy(d => d.DataMovimento).ThenBy(t => t.TipoMovimento).ThenBy(r => r.DataRegistrazione).ThenBy(o => o.OraRegistrazione));
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DallaData";
            // If a date is missing or zero, the parameter is an empty string, so the report header
            // shows no date.
            if (!FunzioniNumeriche.IsNullOrZero(DallaData)) par1.Valore = DallaData.Value.ToShortDateString();
            else par1.Valore = System.String.Empty;
            listaParametri.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "AllaData";
            if (!FunzioniNumeriche.IsNullOrZero(AllaData)) par2.Valore = AllaData.Value.ToShortDateString();
            else par2.Valore = System.String.Empty;
            listaParametri.Add(par2);
            ElsatixRepo f = new ElsatixRepo("Venditabanco", stampamovimenti, "VenditabancoMovimenti.rdlc", listaParametri);
            f.Show();
        }
        internal void EsciVenditabanco()
        {
            // A receipt without NumeroDocumento has not been confirmed yet. Leaving the till
            // deletes it, and if the delete fails the page stays open.
            if (ScontrinoCorrente != null && String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                if (MessageBox.Show("Confermi l'uscita cancellando lo scontrino corrente ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                if (!provider.CancellaMovimento(ScontrinoCorrente)) return;
            }
            else
            {
                // Takings are posted to accounts only when there is no pending receipt and the
                // document type enables it.
                if (DocumentoMagazzinoCorrente != null && (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi ?? false))
                    RegistraPNCorrispettivi(1);
            }

            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);

            // In debug mode the main timer is left as it is. The local timer is always closed
            // before the page.
            if (!InfoGlobali.ModalitaDebug)
                Main.MainWindow.AttivaDisattivaTimer(false);
            ChiudiTimer();
            InfoGlobali.ChiudiPagina("Venditabanco");
        }
        internal void RichiamoTabPanel(Int32 pannello)
        {
            btnBarcodeArticolo(false);
            switch (pannello)
            {
                case 0:
                    CaricaDatiArticoli();
                    break;
                case 1:
                    CaricaDatiRaggruppamento();
                    break;
            }

            var listfun = UCVB.tbcVenditaBanco.Items.Cast<TabItem>().Select(t => t);
            // ElementAt throws if pannello is not a valid tab index. Only panels 0 and 1 reload
            // their data first.
            UCVB.tbcVenditaBanco.SelectedItem = listfun.ElementAt(pannello);
            FocusArticolo();
        }
        internal void RichiamoPannelloIniziale()
        {
            // A null setting counts as false, so the default start panel is 1.
            if (DGMagazzino.swVenditaBancoArticoli ?? false)
                RichiamoTabPanel(0);

            else
                RichiamoTabPanel(1);
        }
        #endregion

    }
}
