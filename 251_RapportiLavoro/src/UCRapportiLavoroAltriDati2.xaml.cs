/*
 * Shows the current employee's photo and manages their bank accounts through the shared
 * RapportiLavoroVVM. The constructor may first bulk-import FD<id>.jpg files from the shared
 * Documenti folder into the model. It then loads a placeholder image and fetches the current
 * employee's photo, but nothing is shown until Loaded fires. Photos move as Base64 strings between
 * file reads, the model's photo methods and SettaFoto, which decodes them into the Foto control.
 * The account handlers let WPFContoCorrente edit model.ContoCorrentePredefinito, check IBANs
 * beginning with IT, then save and reload model.ContiCorrenti, warning when no account, or more
 * than one, is marked default.
 */
using Controlli;
using Microsoft.Win32;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroAltriDati2.xaml
    /// </summary>
    public partial class UCRapportiLavoroAltriDati2 : UserControl
    {
        /// <summary>
        /// The control reads and writes through the shared view-model, and every handler acts on
        /// bridator DipendenteCorrente.
        /// </summary>
        RapportiLavoroVVM model;
        /// <summary>
        /// Base64 of vuoto.jpg, shown when the employee has no photo or after TogliFoto.
        /// </summary>
        string immaginevuota = string.Empty;
        /// <summary>
        /// Base64 of the current employee's photo, filled by the constructor and replaced by
        /// CercaFoto.
        /// </summary>
        string immaginefoto=string.Empty;
        public UCRapportiLavoroAltriDati2(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            byte[] dati=null;
            // Builds a UNC path of the form \\server\share\Documenti\database from the global
            // settings.
            string path = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Documenti\" + Libreria.InfoGlobali.DatabaseCorrente;
            if (Directory.Exists(path))
            {
                // The import runs only when model.CheckFotoDipendenti() returns false.
                if(!model.CheckFotoDipendenti())
                {
                    var fotos=Directory.GetFiles(path, "FD*.jpg");
                    if (fotos.Count()!=0)
                    {
                        foreach (var foto in fotos)
                        {
                            dati = File.ReadAllBytes(foto);
                            var immagine = Convert.ToBase64String(dati);
                            //Estraggo l'id dal nome del file
                            string idstr = System.IO.Path.GetFileNameWithoutExtension(foto);
                            // The id is the file name with every "FD" removed, so FD125.jpg gives
                            // 125. A remainder that is not an integer makes Convert.ToInt32 throw,
                            // which aborts the constructor.
                            int id = Convert.ToInt32(idstr.Replace("FD", ""));
                            model.RegistraFotoDipendente(id, immagine);
                        }
                    }
                }
            }
            // If vuoto.jpg is missing, immaginevuota stays empty, and SettaFoto then decodes zero
            // bytes, so the bitmap fails inside bridator catch.
            string path1 = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Immagini\vuoto.jpg";
            if (File.Exists(path1))
            {
                dati = File.ReadAllBytes(path1);
                immaginevuota = Convert.ToBase64String(dati);
            }
            // The photo is only read here; UserControl_Loaded displays it, because the Foto
            // control is set from the Loaded handler.
            immaginefoto = model.LeggiFotoDipendente(model.DipendenteCorrente.DatiAnagrafici.Id);           
        }

        /// <summary>
        /// Adds a new account for the current employee. When the employee has no accounts yet, the
        /// new one starts as the default.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ContoCorrentePredefinito = new Conticorrenti();
            if (model.ContiCorrenti==null || model.ContiCorrenti.Count()==0) model.ContoCorrentePredefinito.swPredefinito = true;
            model.ContoCorrentePredefinito.IdAnagrafica = model.DipendenteCorrente.DatiAnagrafici.Id;
            WPFContoCorrente wpf = new WPFContoCorrente(model);
            wpf.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // The dialog edits model.ContoCorrentePredefinito directly; the account is saved only
            // if the user confirms and the IBAN passes the checks.
            if (wpf.ShowDialog() == true)
            {
                // Only IBANs beginning with IT are checked; any other IBAN is saved as entered.
                if (model.ContoCorrentePredefinito.Iban.StartsWith("IT"))
                {
                    // For example, an IT IBAN of 26 characters is rejected here before
                    // ControlloIban runs, and nothing is saved.
                    if (model.ContoCorrentePredefinito.Iban.Length < 27)
                    {
                        MessageBox.Show("Attenzione lunghezza iban errata. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                    if (Libreria.Varie.ControlloIban(model.ContoCorrentePredefinito.Iban) == false)
                    {
                        MessageBox.Show("Attenzione il codice iban risulta sbagliato. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                }
                model.AggiornaContoCorrente();
                // Reloads ContiCorrenti so the list shows the saved account.
                model.CaricaContiCorrenti();
                    
            }
        }

        /// <summary>
        /// Deletes the account held in ContoCorrentePredefinito, then warns if none of the
        /// remaining ContiCorrenti has swPredefinito set. Does nothing when no account is held.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            if (model.ContoCorrentePredefinito != null)
            {
                model.CancellaContoCorrente();
                if (model.ContiCorrenti.FirstOrDefault(x=>x.swPredefinito==true)==null)
                {
                    MessageBox.Show("Attenzione! Manca conto corrente predefinito!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
        }

        /// <summary>
        /// Edits the account already held in ContoCorrentePredefinito with the same IBAN checks as
        /// Button_Click, then checks how many default accounts remain.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            WPFContoCorrente wpf = new WPFContoCorrente(model);
            if (wpf.ShowDialog() == true)
            {
                if (model.ContoCorrentePredefinito.Iban.StartsWith("IT"))
                {
                    if (model.ContoCorrentePredefinito.Iban.Length < 27)
                    {
                        MessageBox.Show("Attenzione lunghezza iban errata. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                    if (Libreria.Varie.ControlloIban(model.ContoCorrentePredefinito.Iban) == false)
                    {
                        MessageBox.Show("Attenzione il codice iban risulta sbagliato. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                }
                // The IBAN is kept because CaricaContiCorrenti reloads the list, and the edited
                // record is found again by IBAN below.
                string ibanaggiornato = model.ContoCorrentePredefinito.Iban;
                model.AggiornaContoCorrente();
                model.CaricaContiCorrenti();
                if (model.ContiCorrenti.FirstOrDefault(x => x.swPredefinito == true) == null)
                {
                    MessageBox.Show("Attenzione! Manca conto corrente predefinito!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
                // Example: A is the default and B is edited to be the default. That gives two
                // defaults, B is found by its IBAN with swPredefinito set, and it is passed to
                // RendiPredefinito. If B was not made default, the warning is shown instead.
                if (model.ContiCorrenti.Count(x => x.swPredefinito == true) > 1)
                {
                    // ContoCorrentePredefinito is replaced by the reloaded record, or by null if
                    // no account has that IBAN.
                    model.ContoCorrentePredefinito = model.ContiCorrenti.FirstOrDefault(x=>x.Iban==ibanaggiornato);
                    if (model.ContoCorrentePredefinito != null && model.ContoCorrentePredefinito.swPredefinito==true)
                        model.RendiPredefinito();
                    else
                        MessageBox.Show("Attenzione! Presenza di più conti correnti predefiniti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
        }

        /// <summary>
        /// Falls back to the placeholder when no stored photo was found.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(immaginefoto)) SettaFoto(immaginefoto);
            else SettaFoto(immaginevuota);
        }

        private void CercaFoto(object sender, RoutedEventArgs e)
        {
            // Continues only when the chooser returns exactly one file; null or several files are
            // ignored.
            string[] files = Libreria.Varie.SceltaFile("jpg");
            if (files != null && files.Count() == 1)
            {
                //Leggo il file

                string path = files[0];
                if (System.IO.File.Exists(path))
                {
                    byte[] dati = System.IO.File.ReadAllBytes(path);
                    immaginefoto = Convert.ToBase64String(dati);
                    int idanagrafica = model.DipendenteCorrente.DatiAnagrafici.Id;
                    // The photo is stored under the current employee's id before it is displayed.
                    model.RegistraFotoDipendente(idanagrafica, immaginefoto);
                    SettaFoto(immaginefoto);
                }
            }
        }
        /// <summary>
        /// OnLoad copies the pixels before the stream is disposed. Freeze makes the image usable
        /// outside bridator creating thread. Any decoding error leaves the previous image in place.
        /// </summary>
        private void SettaFoto(string immagine)
        {
            // The Base64 decoding happens outside the try, so malformed Base64 text is not caught
            // here and reaches the caller.
            using (MemoryStream ms = new MemoryStream(Convert.FromBase64String(immagine)))
            {
                try
                {
                    BitmapImage bitmap = new BitmapImage();
                    bitmap.BeginInit();
                    bitmap.StreamSource = ms;
                    bitmap.CacheOption = BitmapCacheOption.OnLoad;
                    bitmap.EndInit();
                    Foto.Source = bitmap;
                    Foto.Source.Freeze();
                }
                catch { }
            }
        }

        /// <summary>
        /// Deletes the stored photo of the current employee and shows the placeholder.
        /// </summary>
        private void TogliFoto(object sender, RoutedEventArgs e)
        {
            model.CancellaFotoDipendente(model.DipendenteCorrente.DatiAnagrafici.Id);
            SettaFoto(immaginevuota);
        }
    }
}
