/*
 * Edits the detail rows of the current cash document in this view model: confirming, deleting,
 * inserting and reordering rows, and choosing a row's department and price. The row being edited
 * is held in CassaDettaglioCorrente, and swAbilitaDettaglio marks whether detail editing is on.
 * InserisciDettaglio creates a row at a given position, and AggiornaDettaglio later confirms it
 * into CassaCorrente.ListaDettaglio. Row positions come from Ordine, which the methods keep as a
 * gapless 1..N sequence. After a change to the rows, the list is rebuilt sorted by Ordine or the
 * totals are recomputed.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using CassaHotel.Model;
using Controlli;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        #region Metodi


        /// <summary>
        /// Confirms the current row; it returns without changes when there is no row, or when the
        /// row has neither a service nor a description. Rows already in the list were edited in
        /// place, so only new rows get inserted.
        /// </summary>
        internal void AggiornaDettaglio()
        {
            if (CassaDettaglioCorrente == null) return;
            if (CassaDettaglioCorrente.Servizio == null && string.IsNullOrEmpty(CassaDettaglioCorrente.Descrizione)) return;
            // A service row with a null or zero quantity defaults to quantity 1.
            if (CassaDettaglioCorrente.Servizio != null && CassaDettaglioCorrente.Quantita.IsNullOrZero()) CassaDettaglioCorrente.Quantita = 1;

            // A nonzero gift amount leaves the row with no unit value and no total value.
            if (CassaDettaglioCorrente.ImportoOmaggio != null && CassaDettaglioCorrente.ImportoOmaggio != 0)
            {
                CassaDettaglioCorrente.ValoreUnitario = null;
                CassaDettaglioCorrente.Valore = null;
            }

            // IndexOf returning -1 marks a row created by InserisciDettaglio and not yet added.
            // For example, with rows 1, 2, 3 and a new row at Ordine 2, the old rows 2 and 3
            // become 3 and 4.
            if (CassaCorrente.ListaDettaglio.IndexOf(CassaDettaglioCorrente) == -1)
            {
                if (CassaCorrente.ListaDettaglio.FirstOrDefault(x => x.Ordine == CassaDettaglioCorrente.Ordine) != null)
                {
                    foreach (var cd in CassaCorrente.ListaDettaglio.Where(x => x.Ordine >= CassaDettaglioCorrente.Ordine))
                        // a parità di ordine significa che si sta inserendo un rigo quindi va spostato
                        // in giù anche quello che aveva il medesimo ordine
                        cd.Ordine += 1;
                }

                CassaCorrente.ListaDettaglio.Add(CassaDettaglioCorrente);
                // Rebuilding the collection sorted by Ordine puts the new row at bridator position
                // instead of at the end, and assigning a new instance raises the list's change
                // notification.
                CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>(CassaCorrente.ListaDettaglio.OrderBy(x => x.Ordine)); // riordino
            }

            // Closes editing: detail input is disabled, the current row and gift flag are cleared,
            // and the totals are recomputed.
            swAbilitaDettaglio = false;
            CassaDettaglioCorrente = null;
            swOmaggio = false;
            AggiornaTotale();
        }

        /// <summary>
        /// Needs a current row whose Ordine has a value. Rows of type "R" are refused with an error
        /// message. Deleting Ordine 2 from rows 1..4 renumbers the old rows 3 and 4 to 2 and 3.
        /// </summary>
        internal void CancellaDettaglio()
        {
            if (CassaDettaglioCorrente.Tipo == "R")
            {
                MessageBox.Show("Impossibile cancellare questo rigo in quanto si perderebbe il riferimento alla ricevuta non valorizzata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            short ordine = CassaDettaglioCorrente.Ordine.Value;

            if (CassaCorrente.ListaDettaglio.IndexOf(CassaDettaglioCorrente) != -1)
                CassaCorrente.ListaDettaglio.Remove(CassaDettaglioCorrente);

            foreach (Cassadettaglio cd in CassaCorrente.ListaDettaglio.Where(x => x.Ordine > ordine))
                cd.Ordine -= 1;

            swAbilitaDettaglio = false;
            CassaDettaglioCorrente = null;
            AggiornaTotale();
        }

        /// <summary>
        /// Rebuilds ListaReparti from the service's departments for the filtered structure, each
        /// looked up in ListaRepartiCompleta, where First throws if an id is missing.
        /// </summary>
        internal void CaricaRepartiServizio(Servizi servizio)
        {
            if (CassaDettaglioCorrente == null || CassaDettaglioCorrente.Servizio == null) return;
            if (servizio == null || servizio.Reparti == null) return;

            ListaReparti = new ObservableCollection<Reparti>();
            foreach (var item in servizio.Reparti)
            {
                if (item.IdStrutturaRicettiva == StrutturaFiltro.Id) ListaReparti.Add(ListaRepartiCompleta.First(x => x.Id == item.IdReparto));
            }

            Reparti reparto = null;

            switch (servizio.htlTipoServizio)
            {
                // Lodging always uses the first department with TipoProduzione 1.
                case "A": // alloggio
                    reparto = ListaRepartiCompleta.First(x => x.TipoProduzione == 1); // tipo appartamento
                    ListaReparti.Add(reparto);
                    break;

                default: // "S" - Servizio

                    // Other services keep the row's current department if it is offered, else take
                    // the first one. When the row has no value yet, the unit price is taken from
                    // that department's nonzero price for this structure.
                    if (ListaReparti.Count() != 0)
                    {
                        reparto = ListaReparti[0];
                        if (CassaDettaglioCorrente.Reparto != null && ListaReparti.FirstOrDefault(x => x.Id == CassaDettaglioCorrente.Reparto.Id) != null) reparto = CassaDettaglioCorrente.Reparto;
                        if (CassaDettaglioCorrente.Servizio.Reparti.FirstOrDefault(x => x.IdReparto == reparto.Id) != null)
                        {
                            if (!CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id && x.IdStrutturaRicettiva == StrutturaFiltro.Id).Prezzo.IsNullOrZero())
                            {
                                if (CassaDettaglioCorrente.Valore.IsNullOrZero()) CassaDettaglioCorrente.ValoreUnitario = CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id && x.IdStrutturaRicettiva == StrutturaFiltro.Id).Prezzo;
                            }
                        }
                    }

                    break;
            }

            // The department is reassigned only when it is null or its id changed; a null result
            // clears the row's department.
            if (reparto == null || CassaDettaglioCorrente.Reparto == null || CassaDettaglioCorrente.Reparto.Id != reparto.Id)
            {
                CassaDettaglioCorrente.Reparto = reparto;
            }
        }

        /// <summary>
        /// Only prepares the row and enables editing; the row joins the list when AggiornaDettaglio
        /// runs.
        /// </summary>
        internal void InserisciDettaglio(short ordine)
        {
            CassaDettaglioCorrente = new Cassadettaglio();
            CassaDettaglioCorrente.Ordine = ordine;
            swAbilitaDettaglio = true;
        }

        /// <summary>
        /// Swaps Ordine with the neighbouring row: "S" moves up and "G" moves down. For example,
        /// moving row 3 up turns row 2 into 3 and row 3 into 2. The first row moving up and the
        /// last row moving down are ignored.
        /// </summary>
        internal void SpostaDettaglio(short ordine, string verso)
        {
            Cassadettaglio cassaDettaglio1 = CassaCorrente.ListaDettaglio.First(x => x.Ordine == ordine);
            switch (verso)
            {
                case "S":
                    if (ordine == 1) return;
                    var c = CassaCorrente.ListaDettaglio.First(x => x.Ordine == (ordine - 1));
                    c.Ordine += 1;
                    cassaDettaglio1.Ordine -= 1;
                    break;

                case "G":
                    if (ordine == CassaCorrente.ListaDettaglio.Count()) return;
                    var cg = CassaCorrente.ListaDettaglio.First(x => x.Ordine == (ordine + 1));
                    cg.Ordine -= 1;
                    cassaDettaglio1.Ordine += 1;
                    break;
            }

            // Any other verso value changes nothing except this re-sort.
            CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>(CassaCorrente.ListaDettaglio.OrderBy(x => x.Ordine));
        }
        #endregion
    }
}
