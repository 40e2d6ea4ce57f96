/*
 * Holds the Dgprocedura being edited, loaded through the provider when the model is built, and
 * checks it before handing it back to the provider to save. Aggiorna compares the minimum-rules
 * value with the active rule fields, asks for confirmation when the mandatory password is switched
 * off, logs that choice, then saves.
 */
using DatiProcedura.Model;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiProcedura.VVModel
{
    public class DatiProceduraVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Created and filled by the page; nothing in this class reads it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        DatiProcedura.Model.Dgprocedura itemcorrente;
        public Dgprocedura ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private DatiProcedura.DataAccess.DatiProceduraProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        public DatiProceduraVVM(DatiProcedura.DataAccess.DatiProceduraProvider provider)
        {
            this.provider = provider;
            
            // The provider's read, and a possible insert, happens as soon as the model is
            // constructed.
            ItemCorrente = provider.GetDatiProcedura();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiorna()
        {
            // Example: uppercase 1, digits 2, lowercase and special null gives QtRegole 2; a
            // minimum of 3 then fails the first check.
            int QtRegole = 0;
            if (ItemCorrente.PasswordLettereMaiuscole != null && ItemCorrente.PasswordLettereMaiuscole != 0) QtRegole++;
            if (ItemCorrente.PasswordLettereMinuscole != null && ItemCorrente.PasswordLettereMinuscole != 0) QtRegole++;
            if (ItemCorrente.PasswordNumeri != null && ItemCorrente.PasswordNumeri != 0) QtRegole++;
            if (ItemCorrente.PasswordCaratteriSpeciali != null && ItemCorrente.PasswordCaratteriSpeciali != 0) QtRegole++;

            // A null minimum makes this lifted comparison false, so it moves on to the next check.
            if (ItemCorrente.PasswordMinimoRegole > QtRegole)
            {
                MessageBox.Show("Numero regole definite insufficienti!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if ((ItemCorrente.PasswordMinimoRegole == null || ItemCorrente.PasswordMinimoRegole == 0) && QtRegole > 0)
            {
                MessageBox.Show("Non definito numero minimo regole!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // No is the default button; answering No returns without saving, and only Yes writes
            // the log entry.
            if (ItemCorrente.swPasswordObbligatoria == false)
                if (MessageBox.Show("Eliminando l'obbligo della password non si è in regola con la normativa della privacy! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                else
                    Libreria.Varie.RegistraLogOperazione("sistema", "Eliminazione obbligo della password");

            // The bool returned by the provider is ignored, so a failed save shows no message
            // here.
            provider.Aggiorna(ItemCorrente);
        }
    }
}
