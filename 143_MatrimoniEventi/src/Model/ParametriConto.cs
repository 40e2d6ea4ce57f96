/*
 * Carries display settings for a printed account: heading text plus two WPF Visibility values for
 * the ruling and for the amounts, each setter notifying bound views. Both Visibility fields start
 * as Visible, the enum's default value, until set.
 */
using System.Windows;

namespace MatrimoniEventi.Model
{
    public class ParametriConto:Libreria.ZENRELORModel
    {
        private string intestazionedocumento;
        private Visibility visibilitafincatura;

        private Visibility visibilitaimporti;

        public string IntestazioneDocumento 
        { 
            get { return intestazionedocumento; }   
            set 
            {
                intestazionedocumento = value;
                OnPropertyChanged("IntestazioneDocumento");
            } 
        }
        public Visibility VisibilitaFincatura
        {
            get { return visibilitafincatura; }
            set
            {
                visibilitafincatura = value;
                OnPropertyChanged("VisibilitaFincatura");
            }
        }
        public Visibility VisibilitaImporti
        {
            get { return visibilitaimporti; }
            set
            {
                visibilitaimporti = value;
                OnPropertyChanged("VisibilitaImporti");
            }
        }
    }
}
