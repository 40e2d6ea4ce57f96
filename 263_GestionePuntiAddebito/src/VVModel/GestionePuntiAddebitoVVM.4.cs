/*
 * Builds and prices the current order for a charge point in a WPF view-model, from choosing a
 * department or menu through picking services to saving or printing. CaricaServiziReparto fills
 * ListaServiziPerReparto, and the user's pick becomes ServizioPerRepartoCorrente. CaricaServizio
 * then turns that pick into Ordinato lines in ListaOrdinato. Every new line is wired to
 * OrdinatoCorrente_CalcolaTotaleOrdinato, which rebuilds the list, recomputes TotaleOrdinato and
 * updates the partial credit of a prepaid card. StampaOrdinato and Parcheggio consume
 * ListaOrdinato and release the lock held on the charge card.
 */
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using Controlli;
using GestionePuntiAddebito.UCGestione;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        /// <summary>
        /// Refills the service list for the selected department or menu, marking it LightGreen and
        /// every other entry Transparent. Only codes "R" and "M" load anything. "R" falls through
        /// to the code after the switch, and "M" returns from inside its case.
        /// </summary>
        private void CaricaServiziReparto()
        {
            if (ParametriGestioneCorrente.RepartoCorrente == null) return;

            switch (ParametriGestioneCorrente.RepartoCorrente.Codice)
            {
                default:
                    return;

                // A plain department drops any current menu so that later pricing in
                // CaricaServizio no longer applies fixed-menu rules.
                case "R":
                    ParametriGestioneCorrente.MenuCorrente = null;
                    ListaServiziPerReparto = new ObservableCollection<ServiziReparti>();
                    foreach (var record in ListaReparti) record.Sottotipo = "Transparent";
                    break;

                case "M":
                    // The menu is looked up by the Id of the selected entry, so for code "M" the
                    // entry's Id is a menu Id.
                    var menu = ListaMenu.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.RepartoCorrente.Id);
                    ParametriGestioneCorrente.MenuCorrente = menu;

                    ListaServiziPerReparto = new ObservableCollection<ServiziReparti>();
                    foreach (var record in ListaReparti) record.Sottotipo = "Transparent";

                    ParametriGestioneCorrente.RepartoCorrente.Sottotipo = "LightGreen";

                    // Without Selezionato, all of the menu's items for the resource's department
                    // are shown. With it, only the items of the group whose Id is the selected
                    // entry's Id are shown.
                    if (!ParametriGestioneCorrente.RepartoCorrente.Selezionato)
                    {
                        foreach (var el in ParametriGestioneCorrente.MenuCorrente.MenuDettaglio.Where(z => z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto))
                        {
                            ListaServiziPerReparto.Add(el);

                            // Items with Quantita 0 have no portion limit and keep their
                            // description and colour as they are.
                            if (el.Quantita != 0)
                            {
                                el.QuantitaUtilizzata = provider.CaricaUtilizzi(ParametriGestioneCorrente.RisorsaCorrente.IdReparto, el.IdServizio, ParametriGestioneCorrente.DataLavoro);
                                // The label is the residual count, rounded to a whole number by
                                // "##0", above the original description. For example, a residual
                                // of 12.6 gives "(13)" followed by the dish name.
                                el.DescrizioneServizio = "(" + el.QuantitaResidua.ToString("##0").Trim() + ")" + Environment.NewLine + el.DescrizioneOriginale;
                                // Items fall to red below ten percent of their portions. With
                                // Quantita 50 the threshold is 5, so a residual of 4 turns red and
                                // a residual of 5 does not.
                                if (el.QuantitaResidua < (el.Quantita * 0.10m)) el.Colore = (Color)ColorConverter.ConvertFromString("Red");
                            }
                        }
                    }
                    else
                    {
                        foreach (var el in ParametriGestioneCorrente.MenuCorrente.MenuDettaglio.Where(z => z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto
                                                                                                            && z.IdGrupppoMerceologico == ParametriGestioneCorrente.RepartoCorrente.Id))
                            ListaServiziPerReparto.Add(el);
                    }
                    return;
            }

            ParametriGestioneCorrente.RepartoCorrente.Sottotipo = "LightGreen";

            // An unselected department lists its own services with no product group (group 0). A
            // selected group lists the services of the resource's department that belong to that
            // group.
            if (!ParametriGestioneCorrente.RepartoCorrente.Selezionato)
            {
                foreach (var el in ListaServiziReparti.Where(z => z.IdStrutturaRicettiva == ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id
                                                               && z.IdReparto == ParametriGestioneCorrente.RepartoCorrente.Id
                                                               && z.IdGrupppoMerceologico == 0))
                    ListaServiziPerReparto.Add(el);
            }
            else
            {
                foreach (var el in ListaServiziReparti.Where(z => z.IdStrutturaRicettiva == ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id
                                                                    && z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto
                                                                    && z.IdGrupppoMerceologico == ParametriGestioneCorrente.RepartoCorrente.Id))
                    ListaServiziPerReparto.Add(el);
            }
        }
    


        /// <summary>
        /// Adds the chosen service to the order, or updates the line already there. It takes the
        /// price list, card discount, fixed-price menu and flat-rate rules into account, and moves
        /// focus to the weight or price box when the user has to type a value.
        /// </summary>
        private void CaricaServizio()
        {
            if (ServizioPerRepartoCorrente == null) return;

            // A prepaid card ("P") whose partial residual credit is zero or less blocks any new
            // line. The partial credit is kept current by OrdinatoCorrente_CalcolaTotaleOrdinato.
            if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true && ParametriGestioneCorrente.CartaAddebito.Tipo == "P" && ParametriGestioneCorrente.CartaAddebito.CreditoResiduoParziale <= 0)
            {
                _ = MessageBox.Show("ATTENZIONE! Credito insufficiente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }

            // Matching is by instance first; a service reached again from the same list finds bridator
            // existing order line.
            OrdinatoCorrente = ListaOrdinato.FirstOrDefault(z => z.Servizio == ServizioPerRepartoCorrente);

            // In a fixed-price menu, choosing an item that is already ordered raises by one both
            // that line and the line of every other non-substitute menu item for the resource's
            // department. That way a whole extra menu is counted, and nothing new is added.
            if (OrdinatoCorrente == null && ParametriGestioneCorrente.MenuCorrente != null && ParametriGestioneCorrente.MenuCorrente.swMenuPrezzoFisso == true)
            {
                OrdinatoCorrente = ListaOrdinato.FirstOrDefault(z => z.Servizio.Id == ServizioPerRepartoCorrente.Id);

                if (OrdinatoCorrente != null)
                {
                    OrdinatoCorrente.Quantita = OrdinatoCorrente.Quantita + 1;

                    foreach (var recordsr in ParametriGestioneCorrente.MenuCorrente.MenuDettaglio.Where(z => z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto))
                    {
                        if (ParametriGestioneCorrente.MenuCorrente.Id != recordsr.IdServizio && recordsr.swPiattoSostitutivo == false)
                        {
                            OrdinatoCorrente = ListaOrdinato.FirstOrDefault(z => z.Servizio.IdServizio == recordsr.IdServizio);

                            if (OrdinatoCorrente != null) OrdinatoCorrente.Quantita = OrdinatoCorrente.Quantita + 1;
                        }
                    }

                    return;
                }
            }

            if (OrdinatoCorrente != null)
            {
                // The selected service is saved before the question box and put back after it, so
                // the code below works on the service that was picked.
                ServiziReparti app = ServizioPerRepartoCorrente;

                var tst = "Esiste già un'ordinazione per questo piatto in questa comanda";
                if (!ParametriGestioneCorrente.swRistorante) tst = "Esiste già un'ordinazione per questo servizio in questo buono";

                MessageBoxResult key;
                key = MessageBox.Show(tst + Environment.NewLine + "Vuoi variarla?",
                                        InfoGlobali.TitoloMessaggio,
                                        MessageBoxButton.YesNo,
                                        MessageBoxImage.Question,
                                        MessageBoxResult.No);
                // Answering No does not cancel. It clears the match, so the block below adds a
                // second, separate line for the same service.
                if (key == MessageBoxResult.No) OrdinatoCorrente = null;

                ServizioPerRepartoCorrente = app;
            }

            if (OrdinatoCorrente == null)
            {
                int idForfait = 0;
                // The flat-rate line is looked for before the new line is added, so the new line
                // cannot match itself.
                var temp = ListaOrdinato.FirstOrDefault(z => z.Servizio.htlswPrezzoForfait == true);
                if (temp != null) idForfait = temp.Servizio.Id;

                OrdinatoCorrente = new Ordinato
                {
                    Quantita = 1,
                    swSepara = false,
                    VisibilityAnnotazioni = Visibility.Hidden
                };
                ListaOrdinato.Add(OrdinatoCorrente);

                // The handler is attached before the service and price are set. Later edits to
                // this line therefore recompute the totals.
                OrdinatoCorrente.CalcolaTotaleOrdinato += OrdinatoCorrente_CalcolaTotaleOrdinato;

                // The line keeps a clone, so the free-dish description typed below changes only
                // this order line and not the item in the service list.
                OrdinatoCorrente.Servizio = ServizioPerRepartoCorrente.Clone() as ServiziReparti;

                if (OrdinatoCorrente.Servizio.swPiattoLibero == true)
                {
                    var app = ServizioPerRepartoCorrente;

                    InputBox r = new InputBox("Descrizione piatto ", TipoTexbox.Normale, 100);
                    r.ShowDialog();

                    // Any result other than false (true or null) accepts the typed description.
                    if (r.DialogResult != false)
                    {
                        OrdinatoCorrente.Servizio.DescrizioneVariabileServizio = r.Valore.ToString();
                        OrdinatoCorrente.Servizio.DescrizioneServizio = r.Valore.ToString();
                    }

                    ServizioPerRepartoCorrente = app;
                }

                if (!ServizioPerRepartoCorrente.Prezzo.IsNullOrZero())
                {
                    // A price list set on the management record overwrites the charge point's
                    // PrezzoVendita, so it also stays in force for later lines.
                    if (!ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Listino.IsNullOrZero()) ParametriGestioneCorrente.PuntoAddebitoCorrente.PrezzoVendita = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Listino;

                    decimal prezzo = ServizioPerRepartoCorrente.Prezzo.Value;
                    if (!ParametriGestioneCorrente.PuntoAddebitoCorrente.PrezzoVendita.IsNullOrZero())
                    {
                        // The price-list number picks a property by name. For example,
                        // PrezzoVendita 3 reads Prezzo3, and a value of 0 or null keeps the base
                        // Prezzo. Every list number in use needs a matching PrezzoN property on
                        // ServiziReparti.
                        string Descrzione_proprietà = "Prezzo" + ParametriGestioneCorrente.PuntoAddebitoCorrente.PrezzoVendita.Value.ToString("0");
                        object val_prezzovendita = ServizioPerRepartoCorrente.GetType().GetProperty(Descrzione_proprietà).GetValue(ServizioPerRepartoCorrente, null);
                        if (val_prezzovendita != null && (decimal)val_prezzovendita != 0) prezzo = (decimal)val_prezzovendita;
                    }

                    OrdinatoCorrente.Prezzo = prezzo;

                    // A negative-credit card only gets a warning here. The line is still added,
                    // unlike the earlier block for zero credit.
                    if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true && ParametriGestioneCorrente.CartaAddebito.Tipo == "P")
                        if (ParametriGestioneCorrente.CartaAddebito.swCreditoNegativo)
                        {
                            ServiziReparti servizio = ServizioPerRepartoCorrente;

                            _ = MessageBox.Show("ATTENZIONE! Credito negativo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

                            ServizioPerRepartoCorrente = servizio;
                        }

                    // The card discount is a percentage of the unit price, rounded to cents. For
                    // example, a price of 12.50 with Sconto 10 gives 1.25.
                    if (!prezzo.IsNullOrZero() && ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true && !ParametriGestioneCorrente.CartaAddebito.Sconto.IsNullOrZero()) OrdinatoCorrente.Sconto = Math.Round((prezzo * ParametriGestioneCorrente.CartaAddebito.Sconto.Value) / 100, 2);
                }

                // Inside a fixed-price menu, only the menu line itself carries a price, and its
                // dishes are added at zero.
                if (ParametriGestioneCorrente.MenuCorrente != null && ParametriGestioneCorrente.MenuCorrente.swMenuPrezzoFisso == true && OrdinatoCorrente.Servizio.IdServizio != ParametriGestioneCorrente.MenuCorrente.Id) OrdinatoCorrente.Prezzo = 0;

                // Once a flat-rate service is on the order, every other service added later is
                // priced at zero; only the flat-rate line itself keeps bridator price.
                if (idForfait > 0 && idForfait != OrdinatoCorrente.Servizio.IdServizio) OrdinatoCorrente.Prezzo = 0;

                // The text boxes are found by name in the template of the list shown by the user
                // control on top of ListaUC. For sale by weight, the cursor goes to the weight
                // box.
                if (ServizioPerRepartoCorrente.swVenditaPeso == true)
                {
                    UCGestionePuntiAddebito ucList = ListaUC.Peek() as UCGestionePuntiAddebito;
                    var box = (TextBox)ucList.lstServiziReparti.Template.FindName("txtQuantitaPeso", ucList.lstServiziReparti);
                    box.Focus();
                }

                // A service with no price of its own needs a price typed in, so the price box gets
                // focus.
                if (ServizioPerRepartoCorrente.Prezzo.IsNullOrZero())
                {
                    UCGestionePuntiAddebito ucList = ListaUC.Peek() as UCGestionePuntiAddebito;
                    var box = (TextBox)ucList.lstServiziReparti.Template.FindName("txtPrezzo", ucList.lstServiziReparti);
                    box.Focus();
                }

                // Adding the menu itself adds one zero-priced, swSepara line for each
                // non-substitute dish of the resource's department. These lines hold the menu
                // detail objects directly, not clones, and OrdinatoCorrente ends on the last line
                // added.
                if (ParametriGestioneCorrente.MenuCorrente != null && ParametriGestioneCorrente.MenuCorrente.swMenuPrezzoFisso == true && OrdinatoCorrente.Servizio.IdServizio == ParametriGestioneCorrente.MenuCorrente.Id)
                {
                    foreach (var recordsr in ParametriGestioneCorrente.MenuCorrente.MenuDettaglio)
                        if (ParametriGestioneCorrente.MenuCorrente.Id != recordsr.IdServizio && recordsr.swPiattoSostitutivo == false && recordsr.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto)
                        {
                            OrdinatoCorrente = new Ordinato
                            {
                                Quantita = 1,
                                swSepara = true,
                                VisibilityAnnotazioni = Visibility.Hidden
                            };
                            ListaOrdinato.Add(OrdinatoCorrente);

                            OrdinatoCorrente.CalcolaTotaleOrdinato += OrdinatoCorrente_CalcolaTotaleOrdinato;
                            OrdinatoCorrente.Servizio = recordsr;
                            OrdinatoCorrente.Prezzo = 0;
                        }
                }
            }
        }

        /// <summary>
        /// Recomputes the order after a line changes. Lines with Quantita 0 are dropped by building
        /// a new collection, and TotaleOrdinato is summed over the lines that remain.
        /// </summary>
        private void OrdinatoCorrente_CalcolaTotaleOrdinato(object sender, EventArgs e)
        {
            ParametriGestioneCorrente.TotaleOrdinato = 0;

            ObservableCollection<Ordinato> ordinato = ListaOrdinato;
            ListaOrdinato = new ObservableCollection<Ordinato>();

            foreach (Ordinato record in ordinato.Where(z => z.Quantita != 0))
            {
                ListaOrdinato.Add(record);
                ParametriGestioneCorrente.TotaleOrdinato += record.TotalePrezzo;
            }

            if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true && ParametriGestioneCorrente.CartaAddebito.Tipo == "P")
            {
                // For a prepaid card, the partial credit is the stored residual minus the order
                // total. For example, a residual of 50 with lines of 2×12 and 1×8 leaves 18.
                ParametriGestioneCorrente.CartaAddebito.CreditoResiduoParziale = ParametriGestioneCorrente.CartaAddebito.CreditoResiduo - ParametriGestioneCorrente.TotaleOrdinato;
            }

            if (OrdinatoCorrente == null) return;
            // The current line is cleared when its quantity has reached zero, because it has just
            // been removed from ListaOrdinato.
            if (OrdinatoCorrente.Quantita == 0) OrdinatoCorrente = null;
        }


        /// <summary>
        /// Printing needs at least one order line, and a null list also counts as empty.
        /// </summary>
        private bool CanStampaOrdinato()
        {
            if (ListaOrdinato == null) return false;
            return ListaOrdinato.Count() != 0;
        }

        /// <summary>
        /// Outside restaurant mode, with no charge card, the room selection window opens. With a
        /// card, the charged entity comes from the card's component, or, if it is not in
        /// ListaEntitaAddebito, from the guest's room, before printing. The card lock is released
        /// in every case, and the result is always 0.
        /// </summary>
        private int StampaOrdinato()
        {
            if (!ParametriGestioneCorrente.swRistorante)
            {
                if (ParametriGestioneCorrente.CartaAddebito == null || ParametriGestioneCorrente.CartaAddebito.Id == 0)
                {
                    var w = new WSceltaCamera(this);
                    w.ShowDialog();
                }
                else
                {
                    ParametriGestioneCorrente.EntitaCorrente = ListaEntitaAddebito.FirstOrDefault(x => x.Id == ParametriGestioneCorrente.CartaAddebito.IdComponente);

                    if (ParametriGestioneCorrente.EntitaCorrente == null)
                    {
                        ParametriGestioneCorrente.OspiteCamera = provider.GetOspiteCamerabyIdComponenteCarta(ParametriGestioneCorrente);
                        ParametriGestioneCorrente.CameraCorrente = ParametriGestioneCorrente.OspiteCamera.Codice;
                    }

                    GestioneStampaAddebito(true);
                }
            }
            else GestioneStampaAddebito(true);

            if (ParametriGestioneCorrente.CartaAddebito != null && ParametriGestioneCorrente.CartaAddebito.Id != 0) Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);

            return 0;
        }

        private void LotteriaScontrini()
        {
            // The dialog opens with the current code already filled in. The code is replaced only
            // when DialogResult is not false.
            InputBox r = new InputBox("Lotteria scontrini codice", LotteriaScontriniCodice, TipoTexbox.Normale, 8);
            r.ShowDialog();

            if (r.DialogResult != false) LotteriaScontriniCodice = r.Valore.ToString();
        }

        /// <summary>
        /// Clears the text filter and copies the current service list into a separate filter list
        /// and view for the search window. The search window receives this view-model.
        /// </summary>
        private void ServizioTrova()
        {
            if (!string.IsNullOrEmpty(DescrizioneServizioFiltro)) DescrizioneServizioFiltro = string.Empty;

            ListaServiziPerRepartoFiltro = new ObservableCollection<ServiziReparti>();

            foreach (var record in ListaServiziPerReparto) ListaServiziPerRepartoFiltro.Add(record);

            ListaServiziPerRepartoFiltroView = CollectionViewSource.GetDefaultView(ListaServiziPerRepartoFiltro);

            var servPrec = ServizioPerRepartoCorrente;

            WServizioTrova f = new WServizioTrova(this);
            f.ShowDialog();

            // The comparison is by reference. A service is added only if the window set a
            // different ServizioPerRepartoCorrente.
            if (servPrec != ServizioPerRepartoCorrente) CaricaServizio();
        }

        /// <summary>
        /// Text filter for the search view, using a case-insensitive "contains" match through
        /// ToUpper. A null filter hides everything, while an empty filter shows every service that
        /// has a description.
        /// </summary>
        private bool ListaServiziPerRepartoFiltroDati(object item)
        {
            ServiziReparti recordsr = (ServiziReparti)item;
            if (recordsr == null || DescrizioneServizioFiltro == null) return false;
            if (recordsr.DescrizioneServizio != null) return recordsr.DescrizioneServizio.ToUpper().Contains(DescrizioneServizioFiltro.ToUpper());
            return false;
        }

        private bool CanParcheggio()
        {
            if (ListaOrdinato == null) return false;
            return ListaOrdinato.Count() != 0;
        }

        /// <summary>
        /// Saves the current order as charges without printing, then clears it and leaves with
        /// Esci(2). Saving needs DGRistoCorrente.IdPrenotazioniComponente to have a value, because
        /// that value becomes the charged entity.
        /// </summary>
        private void Parcheggio()
        {
            ParametriGestioneCorrente.RepartoCorrente = new Tabelle
            {
                Id = RisorsaRepartoCorrente
            };

            ParametriGestioneCorrente.OspiteCamera = null;
            ParametriGestioneCorrente.EntitaCorrente = new EntitaAddebito()
            {
                Id = ParametriGestioneCorrente.DGRistoCorrente.IdPrenotazioniComponente.Value
            };

            // A management record with Id 0 is saved first, before the charges are written.
            if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id == 0) provider.AggiornaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);

            provider.AggiornaAddebiti(ParametriGestioneCorrente, ListaOrdinato);

            if (InfoGlobali.LicenzaUso == "188") StampaBuono();

            // The order is cleared only after the charges and the optional voucher have been
            // written from it.
            OrdinatoCorrente = null;
            ListaOrdinato.Clear();

            if (ParametriGestioneCorrente.CartaAddebito != null && ParametriGestioneCorrente.CartaAddebito.Id != 0) Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);

            Esci(2);
        }
    }
}
