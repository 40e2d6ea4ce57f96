/*
 * Builds the firm screen: a view-model on a new data provider, loaded with the current firm or
 * with a search, and a UCAziende view that is pushed onto its view stack and shown in
 * zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows.Markup;
using Aziende.DataAccess;
using Aziende.VVModel;

namespace Aziende;

public partial class Page1 : Page, IComponentConnector
{
    private AziendeVVM? model = null;

    public Page1()
    {
        InitializeComponent();
        AziendeProvider aziendeProvider = new AziendeProvider();
        model = new AziendeVVM(aziendeProvider);
        model.Pannello = StackBottoni;
        model.CreaPannelloAziende(AziendeVVM.TipoPannello.Aziende);
        model.ListaUC = new Stack<UserControl>(20);
        if (Libreria.InfoGlobali.IdAziendaCorrente is null || Libreria.InfoGlobali.IdAziendaCorrente == 0) {
            model.RicercaAziende();

        }
        else { 
            model.CaricaDatiAzienda( Libreria.InfoGlobali.IdAziendaCorrente.Value);
            model.Pannello.BottoneAttivo = "Anagrafica";

        }
        // Falls back to a new firm when neither branch left one current, because the UCAziende
        // built next reads AziendaCorrente.Anagrafica.
        if (model.AziendaCorrente == null) {
            model.NuovaAziende();
        }
        UCAziende uc = new UCAziende(model);
        model.ListaUC.Push(uc);

        DataContext = model;
        zenrelorGrid1.Children.Add(uc);
    }
}
