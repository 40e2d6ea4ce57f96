/*
 * Builds one cell of the month grid. It shows a weekday-and-day caption followed by a compact
 * UCAppuntamento for each appointment in the given collection, stacked in order. Clicks from the
 * appointments are re-raised with Giorno set to this cell's date.
 */
using Memorandum.Model;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;

namespace Memorandum.View;

/// <summary>
/// Logica di interazione per UCGiornoMese.xaml
/// </summary>
public partial class UCGiornoMese : UserControl
{
    public delegate void clickevent(AppuntamentoEventArgs args);

    public DateTime Giorno { get; set; }

    public event clickevent onclickevent = (AppuntamentoEventArgs e) => { };
    ObservableCollection<Model.Memorandum> Appuntamenti = new ObservableCollection<Model.Memorandum>();

    public UCGiornoMese(DateTime giorno, ObservableCollection<Model.Memorandum> Appuntamenti)
    {
        InitializeComponent();
        TextBlock testo = new TextBlock();
        // Uses the current culture's full weekday name followed by the two-digit day, for example
        // "lunedì 05".
        testo.Text = giorno.ToString("dddd dd");
        testo.HorizontalAlignment = HorizontalAlignment.Center;
        stkGiorniMese.Children.Add(testo);
        this.Width = 75;
        Giorno = giorno;
        
        this.Appuntamenti = Appuntamenti;
        foreach (Model.Memorandum appuntamento in this.Appuntamenti)
        {
            // The two-argument constructor applies the fixed 75×20 size, which matches the 75-wide
            // cell.
            UCAppuntamento ucappunt = new UCAppuntamento(appuntamento, false);
            ucappunt.onclickevent += Ucappunt_onclickevent;
            stkGiorniMese.Children.Add(ucappunt);
        }
    }

    private void Ucappunt_onclickevent(AppuntamentoEventArgs args)
    {
        args.Giorno = Giorno;
        this.onclickevent(args);
    }


}
