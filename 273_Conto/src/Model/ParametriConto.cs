/*
 * Holds display settings for a document: a heading string and two WPF Visibility values that a
 * view can bind straight to elements' Visibility. Each setter stores the value and then notifies
 * under the property's name.
 */
using Libreria;
using System.Windows;

namespace Conto.Model
{
    public class ParametriConto : ZENRELORModel
    {
        private string intestazionedocumento;
        /// <summary>
        /// Visibility is an enum whose zero value is Visible, so both flags show their content
        /// until they are set to Hidden or Collapsed.
        /// </summary>
        private Visibility visibilitafincatura;
        private Visibility visibilitaimporti;

        public string IntestazioneDocumento 
        {
            get 
            {
                return intestazionedocumento;
            }
            set 
            {
                intestazionedocumento = value;
                OnPropertyChanged("IntestazioneDocumento");
            }
        }

        public Visibility VisibilitaFincatura 
        {
            get 
            {
                return visibilitafincatura;
            }
            set 
            {
                visibilitafincatura = value;
                OnPropertyChanged("VisibilitaFincatura");
            }
        }

        public Visibility VisibilitaImporti 
        {
            get 
            {
                return visibilitaimporti;
            }
            set 
            {
                visibilitaimporti = value;
                OnPropertyChanged("VisibilitaImporti");
            }
        }
    }
}
