/*
 * Lays out the availability user control. The model-taking constructor adds a toolbar and a
 * calendar, hands the calendar and the totals panel to the shared DisponibilitaVVM, and seeds its
 * start date. Every render then calls Ricarica, which sizes the control and the central panel from
 * the screen height, the toolbar and, by view type, the totals panel.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using LibreriaHotel;
using Disponibilita.VVModel;
using Disponibilita.ControlliDisponibilita;

namespace Disponibilita;

/// <summary>
/// Interaction logic for UCDisponibilita.xaml
/// </summary>
public partial class UCDisponibilita : UserControl
{
    private DisponibilitaVVM model;

    /// <summary>
    /// The control's own size is reset only when its width differs from stkCentrale's, and its
    /// height is a fixed 37 while swVisualizzato is false.
    /// </summary>
    public void Ricarica()
    {
        if (this.Width != stkCentrale.Width)
        {
            this.Width = stkCentrale.Width;
            if (!model.swVisualizzato)
                this.Height = 37;
            else
                this.Height = SystemParameters.PrimaryScreenHeight - 150;
            stkCentrale.Margin = new Thickness(0, 0, 0, 0);
            stkToolbar.Margin = new Thickness(0, 0, 0, 0);
        }
        if (model.swVisualizzato)
            stkCentrale.Visibility = Visibility.Visible;

        // View types 1 and 4 leave out the totals panel: on a 1080 screen with a 40-high toolbar
        // the centre gets 890, or 790 for other types with 100-high totals.
        if (model.TipoVisualizzazione.Id == 1 || model.TipoVisualizzazione.Id == 4)
            stkCentrale.Height = SystemParameters.PrimaryScreenHeight - 150 - stkToolbar.DesiredSize.Height;
        else
            stkCentrale.Height = SystemParameters.PrimaryScreenHeight - 150 - stkToolbar.DesiredSize.Height - stkTotali.Height;

    }

    public UCDisponibilita()
        {
            InitializeComponent();
            this.Width = SystemParameters.PrimaryScreenWidth - 70;
            this.Height = SystemParameters.PrimaryScreenHeight - 150;

    }

    public UCDisponibilita(DisponibilitaVVM model):this()
    {
        this.model = model;
        this.DataContext = model;

        CalendarioDisponibilita cp = new CalendarioDisponibilita();
        model.UCCalendario = cp;

        ToolbarDisponibilita t = new ToolbarDisponibilita(model);
        stkToolbar.Children.Add(t);
        stkCentrale.Children.Add(cp);
        model.DataInizio = VarieHotel.GetObviTix().DataLavoro;

        model.grdTotali = stkTotali;
        t.txtGiorno.Focus();
    }

    /// <summary>
    /// Ricarica runs after every render, so the layout follows any change that triggers a redraw.
    /// </summary>
    protected override void OnRender(DrawingContext drawingContext)
    {
        base.OnRender(drawingContext);
        this.Ricarica();
    }
}
