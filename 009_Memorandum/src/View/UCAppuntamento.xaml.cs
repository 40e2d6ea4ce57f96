/*
 * Builds the button for one appointment. The text shows the subject, the place, the linked
 * registry name and the recurrence. The tooltip shows the start and end date and time. The
 * one-argument constructor sizes the control in 20-unit steps per half hour for the day grid. The
 * two-argument constructor runs it first and then forces a fixed 75×20 cell for the month grid. A
 * click raises onclickevent carrying only the appointment Id, and parent controls add the day.
 */
using Memorandum.Model;
using System;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace Memorandum.View;

/// <summary>
/// Logica di interazione per UCAppuntamento.xaml
/// </summary>
public partial class UCAppuntamento : UserControl
{
    public Model.Memorandum Appuntamento { get; set; }
    public delegate void clickevent(AppuntamentoEventArgs args);
    /// <summary>
    /// The empty default handler means the event can be invoked even when nobody has subscribed.
    /// </summary>
    public event clickevent onclickevent = (AppuntamentoEventArgs e) => { };
    ToolTip tooltip = new ToolTip();

    /// <summary>
    /// The chained one-argument constructor runs first, so every size it computed is overwritten
    /// here with the compact month-cell size. The margin is also reset, which removes the negative
    /// bottom margin.
    /// </summary>
    public UCAppuntamento(Model.Memorandum appuntamento, bool mese) : this(appuntamento)
    {
            this.Height = 20;
            this.grid1.Height = 20;
            this.btnAppuntamento.Height = 20;
            this.Width = 75;
            this.txtAppuntamento.Width = 75;
            this.Margin=new Thickness(0,0,0,0);
            myThumb.Visibility = Visibility.Hidden;
    }

    public UCAppuntamento(Model.Memorandum appuntamento)
    {
        InitializeComponent();
        Appuntamento = appuntamento;
        // The explicit cast from the nullable difference throws if Ora or OraFine is null.
        TimeSpan ore = (TimeSpan)(appuntamento.OraFine-appuntamento.Ora);
        // Only whole half hours count toward the height. For example, 09:00–10:15 is 75 minutes,
        // 75/30 = 2.5, which truncates to 2, giving a height of 40.
        Height = (int)(ore.TotalMinutes / 30) * 20;
        grid1.Height = (int)(ore.TotalMinutes / 30) * 20;
        btnAppuntamento.Height = (int)(ore.TotalMinutes / 30) * 20;
        this.VerticalContentAlignment = VerticalAlignment.Stretch;
        this.HorizontalContentAlignment = HorizontalAlignment.Stretch;
        txtAppuntamento.Text = appuntamento.Oggetto+" ";
        if (!string.IsNullOrEmpty(appuntamento.Luogo))
            txtAppuntamento.Text += "(" + appuntamento.Luogo + ")";
        if (appuntamento.IdAnagrafica != null)
        {
            Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica((int)appuntamento.IdAnagrafica);
            txtAppuntamento.Text += Environment.NewLine + "[" + anag.RagionprineVane + "]";
        }
        // The recurrence label is appended straight after the existing text with no separator.
        // Codes other than G, M, A or S add nothing.
        switch(appuntamento.TipoRicorrenza)
        {
            case "G":
                txtAppuntamento.Text += "GIORNALIERO";
                break;
            case "M":
                txtAppuntamento.Text += "MENSILE";
                break;
            case "A":
                txtAppuntamento.Text += "ANNUALE";
                break;
            case "S":
                txtAppuntamento.Text += "SETTIMANALE";
                break;
        }
        // A bottom margin of 20 minus the height keeps the control's layout slot at 20 high. For
        // example, a height of 40 gives a margin of −20, so the rest of the control overlaps the
        // rows below.
        Margin = new Thickness(0, 0, 0, 20-this.Height);
       


        // UCOra.AggiungiAppuntamento reads this value to choose the row: under 30 means the
        // full-hour row, otherwise the half-hour row.
        MinutiAppuntamento = (int)appuntamento.Ora.Value.Minutes;
        StringBuilder builder = new StringBuilder();
        builder.Append(appuntamento.Oggetto + Environment.NewLine);
        builder.Append(appuntamento.Luogo + Environment.NewLine);
        builder.Append(appuntamento.Data.Value.ToShortDateString() + " " + appuntamento.Ora.ToString() + Environment.NewLine);

        DateTime dataora = (DateTime)appuntamento.Data;
        // DataFine replaces the start date in the tooltip only when it is neither null nor zero.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(appuntamento.DataFine)) dataora = (DateTime)appuntamento.DataFine;
        builder.Append(dataora.ToShortDateString() + " " + appuntamento.OraFine.ToString());


        tooltip.Content = builder.ToString();

        this.btnAppuntamento.ToolTip = tooltip;

    }
    public int MinutiAppuntamento = 0;

    private void btnAppuntamento_Click(object sender, RoutedEventArgs e)
    {
        // Only Id is set here. UCGiorno and UCGiornoMese fill in Giorno before passing the event
        // on.
        this.onclickevent(new AppuntamentoEventArgs { Id = Appuntamento.Id});
    }
}
