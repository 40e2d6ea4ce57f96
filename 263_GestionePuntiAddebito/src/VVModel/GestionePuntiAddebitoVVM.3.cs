/*
 * Draws the room view of billing points and routes clicks on it to the order pages. For each
 * selected resource, CaricaPuntiAddebitoSala adds a header button for every resource after the
 * first. It then draws that resource's "P" and "T" points through CaricaPuntiAddebitoSalaPerTipo,
 * sharing the row counter and left/top offsets by ref so each call continues the same layout. A
 * left click stores the point and its resource in ParametriGestioneCorrente, then opens either the
 * bar page (with existing charges loaded) or the table flow. A right click on a "T" point can
 * reopen a table. The card helpers wrap SelezionaCarta for pages that need a billing card.
 */
namespace GestionePuntiAddebito.VVModel;

using Controlli;
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;

public partial class GestionePuntiAddebitoVVM : ZENRELORModel
{
    public void CaricaPuntiAddebitoSala()
    {
        // Works only when the top page on ListaUC is the display page; otherwise nothing is
        // redrawn.
        if (ListaUC.Peek() is not UCGestionePuntiAddebitoVisualizza uc) return;
        uc.grpCorpo.Children.Clear();
        // Measuring and arranging the scroll viewer and the canvas to the viewer's layout slot
        // gives grpCorpo a current ActualWidth, which the row wrapping depends on.
        var r = LayoutInformation.GetLayoutSlot(uc.sclwCorpo); var oSize = new Size(r.Width, r.Height);
        uc.sclwCorpo.Measure(oSize); uc.sclwCorpo.Arrange(r); uc.grpCorpo.Arrange(r);
        int numeropuntiaddebitoperriga = 0;
        double left = 0, top = 0;
        CaricaListaGestionePuntiAddebito();
        if (ListaRisorse == null) return;
        // With nothing selected, the resource matching the current one is selected; otherwise the
        // first selected resource becomes the current one.
        if (ListaRisorse.Count(z => z.swSelezionato) == 0) ListaRisorse.FirstOrDefault(z => z.Id == ParametriGestioneCorrente.RisorsaCorrente.Id).swSelezionato = true;
        else ParametriGestioneCorrente.RisorsaCorrente = ListaRisorse.FirstOrDefault(z => z.swSelezionato);
        // The loop below writes each resource's id into the current resource object, so the
        // starting id is kept here and written back at the end.
        var idrisorsacorrente = ParametriGestioneCorrente.RisorsaCorrente.Id; var i = 1;
        foreach (var x in ListaRisorse.Where(z => z.swSelezionato))
        {
            // Every selected resource except the first gets a header button with bridator description,
            // then drawing restarts on a new row 70 units lower.
            if (i != 1)
            {
                StackPanel spb = new StackPanel() { Orientation = Orientation.Vertical, Margin = new Thickness(6) };
                TextBlock ca = new TextBlock()
                {
                    TextWrapping = TextWrapping.Wrap,
                    Text = x.Descrizione,
                    FontSize = 20
                };
                spb.Children.Add(ca);
                Controlli.Button bRifiutato = new Controlli.Button()
                {
                    Height = 65,
                    Width = 260,
                    Content = spb,
                    Background = Brushes.Transparent,
                    Margin = new Thickness(left, top, 0, 0),
                    HorizontalAlignment = HorizontalAlignment.Left
                };
                uc.grpCorpo.Children.Add(bRifiutato);
                numeropuntiaddebitoperriga = 0; left = 0; top = top + 70;
            }
            ParametriGestioneCorrente.RisorsaCorrente.Id = x.Id;
            // Looks for the resource's "P" point; when there is none and the licence code differs
            // from "862", one is added and the whole list is reloaded for the working date.
            var p = ListaPuntiAddebito.FirstOrDefault(z => z.Tipo == "P" && z.IdRisorse == ParametriGestioneCorrente.RisorsaCorrente.Id);
            if (p == null && InfoGlobali.LicenzaUso != "862")
            {
                provider.AggiungiPuntoAddebito(ParametriGestioneCorrente.RisorsaCorrente.Id);
                ListaPuntiAddebito = provider.CaricaPuntiAddebito(ParametriGestioneCorrente.DataLavoro);
            }
            // "P" points are drawn before "T" points, and the "T" points continue on the same row.
            CaricaPuntiAddebitoSalaPerTipo(uc, "P", ref numeropuntiaddebitoperriga, ref left, ref top);
            CaricaPuntiAddebitoSalaPerTipo(uc, "T", ref numeropuntiaddebitoperriga, ref left, ref top);
            // After each resource, drawing restarts at the left edge 70 units lower.
            numeropuntiaddebitoperriga = 0; left = 0; top = top + 70;
            i += 1;
        }
        // Restores the id saved before the loop.
        ParametriGestioneCorrente.RisorsaCorrente.Id = idrisorsacorrente;
    }
    private void CaricaPuntiAddebitoSalaPerTipo(UCGestionePuntiAddebitoVisualizza uc, string tipo, ref int numeropuntiaddebitoperriga, ref double left, ref double top)
    {
        // Button step width is 75 for a 65-wide button. It grows to 90 when there are more than 96
        // points of this type; for example, 100 "T" points are spaced 90 apart.
        var widthbutton = 75;
        if (ListaPuntiAddebito.Where(z => z.Tipo == tipo).Count() > 96) widthbutton = 90;
        // Points are ordered by Ordine, with Codice breaking ties.
        foreach (var record in ListaPuntiAddebito.Where(z => z.Tipo == tipo).OrderBy(z => z.Ordine).ThenBy(z=>z.Codice))
        {
            // Left offset is position in row times step. With ActualWidth 800 and step 75,
            // positions 0 to 9 give 0 to 675. Position 10 gives 750, which exceeds 725, so that
            // button wraps to left 0 on a row 70 lower.
            left = numeropuntiaddebitoperriga * widthbutton;
            if (left > uc.grpCorpo.ActualWidth - widthbutton)
            {
                numeropuntiaddebitoperriga = 0;
                left = 0;
                top = top + 70;
            }
            //IMMAGINE
            BitmapImage bi13 = new BitmapImage();
            // The icon defaults to the table icon, and "P" points use the bar icon. A non-empty
            // PercorsoIcona that exists on disk overrides both, and all of this is set between
            // BeginInit and EndInit.
            bi13.BeginInit();
            bi13.UriSource = new Uri("immagini/tavolo.ico", UriKind.RelativeOrAbsolute);
            if (record.Tipo == "P") bi13.UriSource = new Uri("immagini/bar.ico", UriKind.RelativeOrAbsolute);
            if (!String.IsNullOrEmpty(record.PercorsoIcona) && File.Exists(record.PercorsoIcona)) bi13.UriSource = new Uri(record.PercorsoIcona, UriKind.RelativeOrAbsolute);
            bi13.EndInit();
            Image image13 = new Image
            {
                Source = bi13,
                Width = 40,
                Height = 30
            };
            // FINE
            //PANNELLO
            StackPanel sp13 = new StackPanel() { Orientation = Orientation.Vertical, Margin = new Thickness(6) };
            sp13.Children.Add(image13);
            TextBlock ca13 = new TextBlock()
            {
                TextWrapping = TextWrapping.Wrap,
                Text = record.Codice
            };
            sp13.Children.Add(ca13);
            // COLORATURA
            var l = ListaGestionePuntiAddebito.FirstOrDefault(z => z.IdPuntiaddebito == record.Id);
            // A point with an open order gets a 10-high colour strip under bridator code: red for "A",
            // blue for "S", green for "R"; other states leave the strip uncoloured.
            if (l != null)
            {
                // Once a status strip is added, the panel's 6-unit margin is dropped.
                sp13.Margin = new Thickness(0);
                System.Windows.Controls.Button bp = new System.Windows.Controls.Button() { Height = 10 };
                switch (l.Stato)
                {
                    case "A": bp.Background = Brushes.Red; break;
                    case "S": bp.Background = Brushes.Blue; break;
                    case "R": bp.Background = Brushes.Green; break;
                }
                sp13.Children.Add(bp);
            }
            //FINE
            Controlli.Button b = new Controlli.Button()
            {
                Height = 65,
                Width = 65,
                Content = sp13,
                Tag = record
            };
            // Tag carries the point record, which both handlers read back from the sender.
            b.Click += new RoutedEventHandler(b_Click);
            b.MouseRightButtonDown += new MouseButtonEventHandler(B_MouseRightButtonDown);
            b.Margin = new Thickness(left, top, 0, 0);
            b.HorizontalAlignment = HorizontalAlignment.Left;
            uc.grpCorpo.Children.Add(b);
            // Counts buttons in the current row; the wrap above resets it to 0 before this
            // increment.
            numeropuntiaddebitoperriga += 1;
        }
    }
    private void b_Click(object sender, RoutedEventArgs e)
    {
        Controlli.Button b13 = sender as Controlli.Button;
        if (sender == null) return;
        Puntiaddebito record = b13.Tag as Puntiaddebito;
        ParametriGestioneCorrente.PuntoAddebitoCorrente = record;
        // The current resource is taken from the clicked point's IdRisorse, and its IdReparto must
        // have a value for .Value on the next line.
        ParametriGestioneCorrente.RisorsaCorrente = ListaRisorse.FirstOrDefault(z => z.Id == record.IdRisorse);
        RisorsaRepartoCorrente = ParametriGestioneCorrente.RisorsaCorrente.IdReparto.Value;
        ParametriGestioneCorrente.Messaggio = String.Empty;
        // Parameters are reinitialised after the point and resource are set and before either page
        // is opened.
        InizializzaParametriGestione();
        switch (record.Tipo)
        {
            case "P":
                // For a "P" point, the bar page is shown first and then filled with any charges
                // already open.
                VediPageUCGestionePuntiAddebitoBar();
                VerificaGestionePuntiAddebitoP();
                break;
            case "T":
                ParametriGestioneCorrente.swRistorante = true;
                provider.CaricaGestionePuntiAddebito(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente);
                // When loading yields more than one open management entry for the table, the
                // grouping page lets the user pick one and the method stops there. With one entry
                // or none, the table choice page opens directly.
                if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ListaGestionePuntiAddebito != null && ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.ListaGestionePuntiAddebito.Count() > 1)
                {
                    InfoPage.VediPage<UCGestionePuntiAddebitoTavoliRaggruppamento>(ListaUC, this);
                    return;
                }
                else VediPageUCGestionePuntiAddebitoTavoliScelta();
                break;
        }
    }
    private void B_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
    {
        Controlli.Button b13 = sender as Controlli.Button; if (sender == null) return;
        Puntiaddebito record = b13.Tag as Puntiaddebito;
        // Reopening applies only to "T" points.
        if (record.Tipo != "T") return;
        // A positive id means the provider found an entry for this table and working date that can
        // be reopened.
        var id = provider.GestionePuntiAddebitoVerificaRiaperturaTavolo(record.Id, ParametriGestioneCorrente.DataLavoro);
        if (id > 0)
        {
            // The confirmation defaults to No, and answering No leaves everything unchanged.
            if (MessageBox.Show("Confermi la riapertura del tavolo? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.AggiornaStatoGestionePuntiAddebito(id);
            // After the state update the whole room is redrawn, so the strip colours reflect the
            // reopened table.
            CaricaPuntiAddebitoSala();
        }
    }
    private void VerificaGestionePuntiAddebitoP()
    {
        // ListaOrdinato is emptied first, so it stays empty when the current entry has Id 0.
        ListaOrdinato.Clear();
        ObservableCollection<Addebiti> addebiti = new ObservableCollection<Addebiti>();
        // The provider fills both ParametriGestioneCorrente and the local charge collection; only
        // a nonzero current entry id leads to copying the charges.
        provider.CaricaGestionePuntoAddebito(ParametriGestioneCorrente, addebiti);
        if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.Id != 0)
        {
            foreach (var record in addebiti)
            {
                GestionePuntiAddebito.Model.Ordinato ordinato = new GestionePuntiAddebito.Model.Ordinato();
                ordinato.Id = record.Id;
                // The service must exist in ListaServiziReparti, since bridator description is assigned
                // right after the lookup.
                ordinato.Servizio = ListaServiziReparti.FirstOrDefault(z => z.IdServizio == record.IdServizi);
                ordinato.Servizio.DescrizioneServizio = record.DescrizioneServizio;
                ordinato.Quantita = record.Quantita;
                ordinato.swSepara = false;
                ordinato.VisibilityAnnotazioni = Visibility.Hidden;
                // ComandaSeparazione overrides the false default only when it has a value.
                if (record.ComandaSeparazione.HasValue) ordinato.swSepara = record.ComandaSeparazione.Value;
                // A non-null annotation list, even an empty one, makes annotations visible. Each
                // copy is hooked to the quantity check.
                if (record.ListaAddebitiAnnotazioni != null)
                {
                    ordinato.ListaAddebitiAnnotazioni = new ObservableCollection<Addebitiannotazioni>();
                    ordinato.VisibilityAnnotazioni = Visibility.Visible;
                    foreach (var record2 in record.ListaAddebitiAnnotazioni)
                    {
                        Addebitiannotazioni addebitiannotazioni = new Addebitiannotazioni();
                        addebitiannotazioni.Id = record2.Id;
                        addebitiannotazioni.IdAnnotazioni = record2.IdAnnotazioni;
                        addebitiannotazioni.Descrizione = record2.Descrizione;
                        addebitiannotazioni.Quantita = record2.Quantita;
                        addebitiannotazioni.Valore = record2.Valore;
                        addebitiannotazioni.Tipo = record2.Tipo;
                        addebitiannotazioni.VerificaQuantita += OrdinatoNotaCorrente_VerificaQuantita;
                        ordinato.ListaAddebitiAnnotazioni.Add(addebitiannotazioni);
                    }
                }
                ListaOrdinato.Add(ordinato);
                // The total handler is attached after the item is added to ListaOrdinato and
                // before Prezzo is assigned.
                ordinato.CalcolaTotaleOrdinato += OrdinatoCorrente_CalcolaTotaleOrdinato;
                ordinato.Prezzo = record.Valore;
                // Switches to order-modification mode only when at least one charge was loaded.
                ParametriGestioneCorrente.RistoranteTipoScelta = TipoSceltaRistorante.ModificaOrdinazioni;
            }
        }
    }
    public void CaricaGestionePuntiAddebitoRaggruppamento()
    {
        // Loads the management entry chosen on the grouping page by its id, then calls Esci(1)
        // before opening the table choice page.
        provider.CaricaGestionePuntiAddebitoId(ParametriGestioneCorrente.GestionePuntiAddebitoCorrente, ParametriGestioneCorrente.GestionePuntiAddebitoRaggruppamento.Id);
        Esci(1);
        VediPageUCGestionePuntiAddebitoTavoliScelta();
    }
    public void VediPageUCGestionePuntiAddebitoBar()
    {
        PrendiDatiGenerali();
        // MENU
        ListaReparti = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
        if (ListaMenu.Count() > 0)
        {
            // Menus with no IdRisorsa apply to every resource. A menu is listed, with code "M",
            // only if it has a detail row for the current structure and the current resource's
            // department.
            foreach (var record in ListaMenu.Where(x => x.IdRisorsa == null || x.IdRisorsa == ParametriGestioneCorrente.RisorsaCorrente.Id))
            {
                var c = record.MenuDettaglio.FirstOrDefault(z => z.IdStrutturaRicettiva == ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id && z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto);
                if (c != null)
                    lista.Add(new Tabelle() { Id = record.Id, Codice = "M", Descrizione = record.Descrizione,Sottotipo="Transparent"});
            }
        }
        // Only services of the current structure and department that are not flagged to skip
        // product grouping contribute entries.
        foreach (var record in ListaServiziReparti.Where(z => z.IdStrutturaRicettiva == ParametriGestioneCorrente.StrutturaRicettivaCorrente.Id && z.IdReparto == ParametriGestioneCorrente.RisorsaCorrente.IdReparto && z.swEscludiGruppoMerceologico != true))
        {
            var r = lista.FirstOrDefault(z => z.Id == record.IdReparto);
            // A service with no product group adds bridator department once; a service with a group
            // adds the group instead, carrying bridator counter sale order in IdTabella.
            if (r == null && record.IdGrupppoMerceologico.IsNullOrZero()) lista.Add(new Tabelle() { Id = record.IdReparto, Codice = "R", Descrizione = record.DecrizioneReparto,Sottotipo="Transparent" });
            if (!record.IdGrupppoMerceologico.IsNullOrZero())
            {
                r = lista.FirstOrDefault(z => z.Id == record.IdGrupppoMerceologico);
                if (r == null) lista.Add(new Tabelle() { Id = record.IdGrupppoMerceologico, Codice = "R", Descrizione = record.DescrizioneGruppoMerceologico,Selezionato=true, Sottotipo = "Transparent", IdTabella=record.OrdineVenditaBanco});
            }
        }
        // The final order is: menus by description, then entries with a nonzero IdTabella by
        // IdTabella and description, then the rest by description. For example, group A with order
        // 2, group B with order 1 and a department C with 0 give B, A, C after the menus.
        var ordine = new List<int> { };
        foreach (var record in lista.OrderBy(z => z.IdTabella).ThenBy(z => z.Descrizione).Where(z => z.IdTabella != 0 && z.Codice!="M")) ordine.Add(record.Id);
        foreach (var record in lista.OrderBy(z => z.Descrizione).Where(z => z.IdTabella == 0 && z.Codice != "M")) ordine.Add(record.Id);
        foreach (var record in lista.OrderBy(z => z.Descrizione).Where(z => z.Codice == "M")) ListaReparti.Add(record);
        foreach (var record in ordine) ListaReparti.Add(lista.FirstOrDefault(z => z.Id == record));
        // The first entry becomes the current department; it is null when the list is empty.
        ParametriGestioneCorrente.RepartoCorrente = ListaReparti.FirstOrDefault();
        CaricaServiziReparto();
        OrdinatoCorrente = new GestionePuntiAddebito.Model.Ordinato();
        OrdinatoDettaglioCorrente = new GestionePuntiAddebito.Model.Ordinato();
        InfoPage.VediPage<UCGestionePuntiAddebito>(ListaUC, this);
        // For a resource that requires a billing card, a card is requested with "CO", and failing
        // to get one calls Esci(1).
        if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito == true)
        {
            if (!SelezionaCarta("CO")) Esci(1);
        }
    }
    private void SelezioneCarta()
    {
        // Selects a card with an empty argument and calls Esci(1) when no card is chosen.
        if (!SelezionaCarta("")) Esci(1);
    }
    internal bool SelezionaCartaCamera()
    {
        if (SelezionaCarta(""))
        {
            // The chosen card's table lock is released at once; only bridator owner is used to set the
            // room and entity for the tables.
            Lock.UnLockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);
            // Room and entity are applied to the tables only when the current entity exists and
            // has a nonzero id.
            if (ParametriGestioneCorrente.EntitaCorrente != null && !ParametriGestioneCorrente.EntitaCorrente.Id.IsNullOrZero())
                ImpostaCameraEntitaTavoliGestione(ParametriGestioneCorrente.EntitaCorrente.Id, ParametriGestioneCorrente.EntitaCorrente.Descrizione);
            return true;
        }
        else
        {
            return false;
        }
    }
    private bool CanSelezionaCartaCamera()
    {
        // A swCartaAddebito of null or false both give false.
        if (ParametriGestioneCorrente.RisorsaCorrente.swCartaAddebito != true) return false;
        else return true;
    }
}
