/*
 * Code-behind for the editing page of one sequence, whose formatted text is kept in
 * SequenzaCorrente.Testo as an RTF string. On load that string is parsed into MainRichTextBox; on
 * save the whole document is written back as RTF, stored in Testo and passed on through
 * AggiornaSequenza. The font-name and size combos format the current selection, and the four
 * alignment toggles are kept mutually exclusive. The period button and a double-click on the
 * periods list call AggiungiPeriodo and CancellaPeriodo.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using CancellationPolicy.Model;
using CancellationPolicy.VVModel;

namespace CancellationPolicy
{
  /// <summary>
  /// UCCancellationPolicySequenza.xaml에 대한 상호 작용 논리
  /// </summary>
  public partial class UCCancellationPolicySequenza : UserControl
  {
    CancellationPolicyVVM model = null;
    public UCCancellationPolicySequenza()
    {
      this.InitializeComponent();
    }

    public UCCancellationPolicySequenza(CancellationPolicyVVM model)
    {
      this.InitializeComponent();
      this.model = model;
      this.DataContext = model;
      // Fixed font sizes from 8 to 32 points; each entry exposes Id as a double for SelectedValue
      // and Valore as its display text.
      List<dimensionefont> lstpennarighe = new List<dimensionefont>();
      lstpennarighe.Add(new dimensionefont(8));
      lstpennarighe.Add(new dimensionefont(9));
      lstpennarighe.Add(new dimensionefont(10));
      lstpennarighe.Add(new dimensionefont(11));
      lstpennarighe.Add(new dimensionefont(12));
      lstpennarighe.Add(new dimensionefont(14));
      lstpennarighe.Add(new dimensionefont(16));
      lstpennarighe.Add(new dimensionefont(24));
      lstpennarighe.Add(new dimensionefont(32));
      this.FontSizeCombo.ItemsSource = lstpennarighe;
      this.FontSizeCombo.SelectedValuePath = "Id";
      this.FontSizeCombo.DisplayMemberPath = "Valore";
      this.FontSizeCombo.SelectedValue = 12;
      // Preselects the first font in cmbfont, so the XAML must give it at least one item or
      // Items[0] throws.
      this.cmbfont.SelectedValue = this.cmbfont.Items[0];
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      // Reads SequenzaCorrente directly, so the model must have a current sequence before this
      // control loads.
      String testo = model.SequenzaCorrente.Testo;



      if (!String.IsNullOrEmpty(testo))
      {
        // The text is turned into bytes because TextRange.Load reads from a stream; loading over
        // ContentStart..ContentEnd replaces the whole document.
        byte[] byteArray = Encoding.ASCII.GetBytes(testo);
        //byteArray now contains the ASCII encoding of the test
        using (MemoryStream stream = new MemoryStream(byteArray))
        {
          TextRange tr = new TextRange(MainRichTextBox.Document.ContentStart,
                                       MainRichTextBox.Document.ContentEnd);
          tr.Load(stream, System.Windows.DataFormats.Rtf);
        }
      }

      txtDescrizione.Focus();
    }

    private void CambiaFont(object sender, EventArgs e)
    {
      System.Windows.Media.FontFamily v = (this.cmbfont.SelectedValue as System.Windows.Media.FontFamily);
      // Anything that is not a FontFamily, including no selection, is ignored.
      if (v == null) return;

      this.MainRichTextBox.Selection.ApplyPropertyValue(RichTextBox.FontFamilyProperty, v);
      this.MainRichTextBox.Focus();
    }
    private void CambiaDimensioneFont(object sender, EventArgs e)
    {
      // Id values are boxed doubles, so this check fails only when nothing is selected; the size
      // is applied to the current selection only.
      if ((this.FontSizeCombo.SelectedValue as double?).HasValue)
      {
        double NewValue = (double)this.FontSizeCombo.SelectedValue;
        this.MainRichTextBox.Selection.ApplyPropertyValue(RichTextBox.FontSizeProperty, NewValue);
        this.MainRichTextBox.Focus();
      }
    }
    /// <summary>
    /// Turning one toggle on clears the other three, and turning it off leaves the rest off; these
    /// handlers change only the buttons' states.
    /// </summary>
    private void AllineaSx(object sender, RoutedEventArgs e)
    {
      if (this.LeftAlignButton.IsChecked == true)
      {
        CenterAlignButton.IsChecked = false;
        RightAlignButton.IsChecked = false;
        JustifyAlignButton.IsChecked = false;
      }
    }
    private void AllineaDx(object sender, RoutedEventArgs e)
    {
      if (this.RightAlignButton.IsChecked == true)
      {
        CenterAlignButton.IsChecked = false;
        LeftAlignButton.IsChecked = false;
        JustifyAlignButton.IsChecked = false;
      }
    }
    private void AllineaCx(object sender, RoutedEventArgs e)
    {
      if (this.CenterAlignButton.IsChecked == true)
      {
        RightAlignButton.IsChecked = false;
        LeftAlignButton.IsChecked = false;
        JustifyAlignButton.IsChecked = false;
      }
    }
    private void AllineaJust(object sender, RoutedEventArgs e)
    {
      if (this.JustifyAlignButton.IsChecked == true)
      {
        RightAlignButton.IsChecked = false;
        LeftAlignButton.IsChecked = false;
        CenterAlignButton.IsChecked = false;
      }
    }

    private void BtnAggiorna_Click(object sender, RoutedEventArgs e)
    {
      
      String testo;

      // The full document is saved, not just the selection, so Testo holds the complete RTF.
      TextRange tr = new TextRange(MainRichTextBox.Document.ContentStart,
                                   MainRichTextBox.Document.ContentEnd);
      using (MemoryStream stream = new MemoryStream())
      {
        tr.Save(stream, System.Windows.DataFormats.Rtf);
        testo = Encoding.ASCII.GetString(stream.ToArray());
      }

      // Testo must be written before AggiornaSequenza so that the update sees the edited text.
      model.SequenzaCorrente.Testo = testo;

      model.AggiornaSequenza();
    }

    private void BtnCancella_Click(object sender, RoutedEventArgs e)
    {
      model.CancellaSequenza();
    }

    private void BtnEsci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPage();
    }

    private void BtnAggiungiPeriodo_Click(object sender, RoutedEventArgs e)
    {
      model.AggiungiPeriodo();
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
      if (listView1.SelectedItem == null) return;

      // A double-click on a period makes it the current one and passes it straight to
      // CancellaPeriodo.
      model.PeriodoCorrente = listView1.SelectedItem as Cancellationpolicyperiodi;
      model.CancellaPeriodo();
    }

    /// <summary>
    /// Item type for FontSizeCombo: the int size passed in is stored as a double, and Valore
    /// formats it for display.
    /// </summary>
    class dimensionefont
    {
      private double id;
    
      public double Id
      {
        get { return id; }
        set { id = value; }
      }

      public String Valore
      {
        get { return id.ToString(); }
      }

      public dimensionefont(int id)
      {
        this.Id = id;
      }
    }
  }
}
