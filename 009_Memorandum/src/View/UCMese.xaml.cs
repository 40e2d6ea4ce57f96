using Memorandum.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Memorandum.View;

/// <summary>
/// Logica di interazione per UCMese.xaml
/// </summary>
public partial class UCMese : UserControl
{
    public int mese { get; set; }
    public delegate void clickevent(AppuntamentoEventArgs args);

    public event clickevent onclickevent = (AppuntamentoEventArgs e) => { };
    ObservableCollection<Model.Memorandum> Appuntamenti = new ObservableCollection<Model.Memorandum>();

    public UCMese(int mese, int anno, ObservableCollection<Model.Memorandum> Appuntamenti)
    {
        InitializeComponent();
        this.mese = mese;
        this.Appuntamenti = Appuntamenti;
        // Builds one 75-wide day cell for each calendar day. The WrapPanel's width decides how
        // many fit on a line.
        for (int i = 1; i <= DateTime.DaysInMonth(anno, mese); i++)
        {

            DateTime data = new DateTime(anno, mese, i);
            // Exact equality with midnight of the day, so Giorno values that carry a time part
            // match no day. Each day gets bridator own filtered copy of the collection.
            UCGiornoMese ucgiorno = new UCGiornoMese(data, new ObservableCollection<Model.Memorandum>(Appuntamenti.Where(z => z.Giorno == data)));
            ucgiorno.onclickevent += Giorno_onclickevent;
            this.wrapMese.Children.Add(ucgiorno);
        }

    }

    private void Giorno_onclickevent(AppuntamentoEventArgs args)
    {
        // Passes the click on with the Giorno already set by the day cell.
        onclickevent(args);
    }
}
