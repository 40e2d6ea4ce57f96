/*
 * Other-data tab for an article, bound to the shared ArticoliVVM. On load it reports its height to
 * the model and focuses the nomenclature box. Exit goes through EsciPageGestione. The supplier
 * combo's add action opens the new-registry dialog preset for a supplier. On confirmation it
 * reloads the client/supplier list and sets the new entry as the current article's usual supplier.
 */
using Articoli.VVModel;
using GestioneAnagrafica;
using System;
using System.Windows;
using System.Windows.Controls;

namespace Articoli;

/// <summary>
/// Interaction logic for UCArticoliAltriDati.xaml
/// </summary>
public partial class UCArticoliAltriDati : UserControl
{
    ArticoliVVM? model = null;

    /// <summary>
    /// This constructor skips InitializeComponent and leaves model null.
    /// </summary>
    public UCArticoliAltriDati()
    {
    }

    public UCArticoliAltriDati(ArticoliVVM model)
    {
        InitializeComponent();

        if (model != null) this.model = model;
        this.DataContext = this.model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        //Gestione pannello
        model.AltezzaPannello = this.Height;

        cboNomenclatura.Focus();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        model.EsciPageGestione();
    }

    private void cbofornitore_AggiungiClickedEvent(object? sender, EventArgs e)
    {
        var swa = new WPFNuovaAnagrafica();
        swa.TipoClifor = 3;
        swa.swClifor = true;
        swa.ImpostaTipoSoggetto("05");
        swa.swControlliClifor = model.DGContabilita!.swControlliClifor;
        swa.ImpostaSettoriAttivita(model.ListaSettoriAttivita!);
        var lct = new System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        foreach (var item in model.ListaCondizioniPagamento!) lct.Add(new Libreria.GestioneTabelle.Tabelle { Codice = item.Codice, Descrizione = item.Descrizione });
        swa.ImpostaCondizionePagamento(lct);
        swa.ShowDialog();
        // A closed or cancelled dialog returns before the list is reloaded.
        if (swa.DialogResult == null || swa.DialogResult == false) return;
        // The list is read again using the current company's StrutturaBilancio converted to int.
        // The combo is then rebound to the new list before the new id is assigned.
        model.ListaClientiFornitori = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(Libreria.FunzioniNumeriche.ToInt(model.AziendaCorrente!.StrutturaBilancio));
        this.cbofornitore.ItemsSource = model.ListaClientiFornitori;
        model.ItemCorrente!.IdFornitoreAbituale = swa.CliforCorrente.Id;
        cbofornitore.Focus();
    }
}
