/*
 * Hosts the extraction screens: the page creates the data provider and the view model, then the
 * main control, which becomes the first entry of the model's control stack and the grid's child.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using EstrazioneEffetti.DataAccess;
using EstrazioneEffetti.VVModel;


namespace EstrazioneEffetti
    {
    public partial class Page1 : Page
        {
        EstrazioneEffettiVVM model = null;

        public Page1 ()
            {
            InitializeComponent ();

            EstrazioneEffettiProvider data = new EstrazioneEffettiProvider ();
            model = new EstrazioneEffettiVVM (data);
            UCEstrazioneEffetti ucMenu = new UCEstrazioneEffetti (model);

            // The 20 is only the initial capacity; the stack can still grow.
            model.ListaUC = new Stack<UserControl> (20);
            model.ListaUC.Push (ucMenu);

            zenrelorGrid1.Children.Add (ucMenu);
            }
        }
    }
