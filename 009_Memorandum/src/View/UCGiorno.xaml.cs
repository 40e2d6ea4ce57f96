/*
 * Builds one day column out of 24 UCOra rows, one per hour, each with a full-hour and a half-hour
 * slot. The first constructor makes a 30-wide column that only labels the hours. The second lays
 * out the given appointments. For each appointment, it finds the largest overlap across the
 * half-hour slots it covers, places the control in the row of its start hour with a width split by
 * that overlap, and increments the inserted counters of the later slots it spans. Clicks from the
 * appointments are forwarded with this column's date added.
 */
using Memorandum.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Memorandum.View;

/// <summary>
/// Logica di interazione per UCGiorno.xaml
/// </summary>
public partial class UCGiorno : UserControl
{
    public delegate void clickevent(AppuntamentoEventArgs args);
    private double larghezza;

    public double Larghezza
    {
        get { return larghezza; }
        set { larghezza = value; }
    }

    public DateTime Giorno { get; set; }

    public event clickevent onclickevent = (AppuntamentoEventArgs e) => { };
    ObservableCollection<Model.Memorandum> Appuntamenti = new ObservableCollection<Model.Memorandum>();


    /// <summary>
    /// Label-only column: each hour row gets its number and a ".30" text, and no appointments are
    /// placed.
    /// </summary>
    public UCGiorno(DateTime giorno)
    {
        InitializeComponent();
        this.Width = 30;
        Giorno = giorno;
        for (int i = 0; i < 24; i++)
        {
            UCOra oregiorno = new UCOra(i);
            TextBlock testoora = new TextBlock();
            testoora.Text = i.ToString();
            testoora.HorizontalAlignment = HorizontalAlignment.Right;
            testoora.VerticalAlignment = VerticalAlignment.Center;
            oregiorno.stackOra1.Children.Add(testoora);
            TextBlock testoora2 = new TextBlock();
            testoora2.Text = ".30";
            testoora2.HorizontalAlignment = HorizontalAlignment.Right;
            testoora2.VerticalAlignment = VerticalAlignment.Center;
            oregiorno.stackOra2.Children.Add(testoora2);
            stackOre.Children.Add(oregiorno);

        }
        larghezza = 527;
    }

    public UCGiorno(DateTime giorno, ObservableCollection<Model.Memorandum> Appuntamenti, double larghezza)
    {
        InitializeComponent();
        this.Appuntamenti = Appuntamenti;
        Giorno = giorno;
        for (int i = 0; i < 24; i++)
        {
            UCOra oregiorno = new UCOra(i);
            // Z-index falls by 100 per hour (hour 0 → 0, hour 5 → −500), so an earlier row draws
            // above later rows. An appointment overflowing downward through its negative margin
            // then stays visible.
            Panel.SetZIndex(oregiorno, i * -100);
            Panel.SetZIndex(oregiorno.borderOra1, -100);
            Panel.SetZIndex(oregiorno.borderOra2, -200);
            // UCOra rows must be children of stackOre before AggiungiAppuntamento is called,
            // because that method walks up the Parent chain to reach this control.
            stackOre.Children.Add(oregiorno);
            oregiorno.AppuntamentiIncidentiOra = contaAppunamenti(new TimeSpan(i, 0, 0));
            oregiorno.AppuntamentiIncidentiMezzOra = contaAppunamenti(new TimeSpan(i, 30, 0));
        }

        //calcoliamo la dimensione del singolo giorno
        Larghezza = larghezza;
        this.Width = larghezza;

        foreach (Model.Memorandum appuntamento in this.Appuntamenti)
        {
            UCAppuntamento ucappunt = new UCAppuntamento(appuntamento);
            ucappunt.onclickevent += Ucappunt_onclickevent;
            UCOra oregiorno = GetUcOra((TimeSpan)appuntamento.Ora);
            TimeSpan oradaconsiderare = (TimeSpan)appuntamento.Ora;
            int numappuntamentimax = 0;
            // This checks every half-hour slot from the start up to, but not including, the end.
            // For example, 09:00–10:00 checks 09:00 and 09:30 and keeps the highest count.
            while (oradaconsiderare < appuntamento.OraFine)
            {
                int counter = contaAppunamenti(oradaconsiderare);
                if (counter > numappuntamentimax) numappuntamentimax = counter;
                oradaconsiderare += new TimeSpan(0, 30, 0);
            }
            // Starting one slot after the start, each covered slot's Inseriti counter is
            // incremented. Appointments placed later in that slot are then shifted right past this
            // one.
            oradaconsiderare= (TimeSpan)appuntamento.Ora + new TimeSpan(0, 30, 0);
            oregiorno.AggiungiAppuntamento(ucappunt, numappuntamentimax);
            while (oradaconsiderare < appuntamento.OraFine)
            {
                UCOra oregiorno2 = GetUcOra(oradaconsiderare);

                if (oradaconsiderare.Minutes == 0)
                    oregiorno2.InseritiOra++;
                else
                    oregiorno2.InseritiMezzOra++;
                oradaconsiderare += new TimeSpan(0, 30, 0);
            }

        }
    }

    private void Ucappunt_onclickevent(AppuntamentoEventArgs args)
    {
        args.Giorno = Giorno;
        this.onclickevent(args);
    }

    /// <summary>
    /// Start time is inclusive and end time is exclusive, so an appointment ending at 10:00 does
    /// not count in the 10:00 slot.
    /// </summary>
    private int contaAppunamenti(TimeSpan t)
    {
        return Appuntamenti.Where(x => (x.Ora <= t && x.OraFine > t)).Count();
    }



    /// <summary>
    /// Matching is by hour only, so 09:30 returns the 09:00 row. The result is null if no row has
    /// that hour.
    /// </summary>
    private UCOra GetUcOra(TimeSpan oraappuntamento)
    {
        UCOra ret = null;
        foreach (var child in stackOre.Children)
        {
            UCOra uc = child as UCOra;
            if (uc != null && uc.Ora == oraappuntamento.Hours)
            {
                ret = uc;
                break;
            }
        }
        return ret;
    }



}
