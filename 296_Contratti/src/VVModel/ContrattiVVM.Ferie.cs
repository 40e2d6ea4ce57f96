/*
 * Keeps the current contract's extra leave and permission entries and adds calculation elements to
 * it. Every entry is loaded by the id of ContrattoCorrente and edited on a management page. The
 * page is opened either with a new entry or with an existing one. Save and delete go through
 * provider, and only when provider reports success is the list reloaded and the page closed. The
 * page's two commands are built each time it opens and disposed on exit, so
 * VediPageFerieAggiuntive must run before EsciPageFerieAggiuntiveGestione.
 */
using Contratti.Model;
using Connessioni;
using System.ComponentModel;
using System.Linq;
using Libreria;
using Controlli.Command;
using System.Windows;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;

namespace Contratti.VVModel
{   
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        internal void CaricaFerieAggiuntive()
        {
            // Replaces the whole list with what provider returns for the current contract id; it
            // runs again after each successful save or delete.
            ListaFerieAggiuntive = provider.CaricaFerieAggiuntive(ContrattoCorrente.Id);
        }
        internal void AggiungiFerieAggiuntive()
        {
            // The new entry exists only in memory, linked to the contract and preset to type "F",
            // until AggiornaFerieAggiuntive saves it.
            FerieAggiuntiveCorrente = new Contrattiferie();
            FerieAggiuntiveCorrente.IdContratto = ContrattoCorrente.Id;
            FerieAggiuntiveCorrente.Tipo = "F";            
            VediPageFerieAggiuntive();
        }
        void VediPageFerieAggiuntive()
        {
            InfoPage.VediPage< UCContrattiFerieGestione>(ListaUC, this);
            // The F/P type choices are built once and reused on later openings of the page.
            if (LTipiFeriePermessi == null)
            {
                LTipiFeriePermessi = new ObservableCollection<Tabelle>();
                LTipiFeriePermessi.Add(new Tabelle() { Codice = "F", Descrizione = "Ferie" });
                LTipiFeriePermessi.Add(new Tabelle() { Codice = "P", Descrizione = "Permessi" });
            }
            // New command objects on each opening; the previous ones were disposed by
            // EsciPageFerieAggiuntiveGestione.
            AggiornaFerieAggiuntiveCommand = new DelegateCommand(o => AggiornaFerieAggiuntive(),
                o => AbilitaAggiornaFerieAggiuntiveCommand());
            CancellaFerieAggiuntiveCommand = new DelegateCommand(o => CancellaFerieAggiuntive(),
                o => AbilitaCancellaFerieAggiuntiveCommand());
        }        
        bool AbilitaDuplicaFerieAggiuntiveCommand()
        {
            if (ControlloFerieAggiuntiveCommand())
                return true;
            return false;
        }
        bool AbilitaAggiornaFerieAggiuntiveCommand()
        {
            if (FerieAggiuntiveCorrente is null)
                return false;
            // The flag is cleared on every evaluation, so it cannot carry over from an earlier
            // check.
            FerieAggiuntiveCorrente.IsDuplicate = false;
            bool valido = FerieAggiuntiveCorrente.IsValid;
            return valido;
        }
        bool AbilitaCancellaFerieAggiuntiveCommand()
        {
            if (ControlloFerieAggiuntiveCommand())
                return true;
            return false;
        }
        /// <summary>
        /// An Id of 0 marks an entry not yet saved, so delete stays disabled for new entries.
        /// </summary>
        bool ControlloFerieAggiuntiveCommand()
        {
            if (FerieAggiuntiveCorrente is null)
                return false;
            if (FerieAggiuntiveCorrente.Id == 0)
                return false;
            return true;
        }
        void CancellaFerieAggiuntive()
        {
            // No is the default result, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // On failure the page stays open with the entry unchanged.
            if (!provider.CancellaFerieAggiuntive(FerieAggiuntiveCorrente))
                return;
            EsciPageFerieAggiuntiveGestione();
        }
        void AggiornaFerieAggiuntive()
        {
            if (!provider.AggiornaFerieAggiuntive(FerieAggiuntiveCorrente))
                return;
            EsciPageFerieAggiuntiveGestione();
        }
        internal void EsciPageFerieAggiuntiveGestione()
        {
            AggiornaFerieAggiuntiveCommand.Dispose();
            CancellaFerieAggiuntiveCommand.Dispose();
            CaricaFerieAggiuntive();
            InfoPage.EsciPage(ListaUC);
        }
        internal void ModificaFerieAggiuntive(Contrattiferie item)
        {
            FerieAggiuntiveCorrente = item;
            VediPageFerieAggiuntive();
        }
        #region 930
        void CaricaElementiCalcoli(int idcontratto, int idelemento)
        {
            // Loads the calculation elements for one contract and one element id pair.
            ListaElementiCalcolo = provider.CaricaElementiCalcoli(idcontratto, idelemento);
        }
        void AggiungiElementiCalcoli()
        {
            Elementicalcolo l = new Elementicalcolo();
            l.IdContratto = ContrattoCorrente.Id;
            l.IdElemento = ElementoId;
            l.Progressivo = 0;
            l.TipoValore = "C";
            // The new row takes the last row's Progressivo plus one, or 1 on an empty list: with a
            // last row of 4 it gets 5. Only the in-memory list changes here.
            if (ListaElementiCalcolo.Count != 0)
                l.Progressivo = ListaElementiCalcolo.Last().Progressivo;            
            l.Progressivo++;
            ListaElementiCalcolo.Add(l);
        }
        #endregion
    }
}
