/*
 * Holds a heading string and two System.Windows.Visibility values, each stored and then reported
 * through OnPropertyChanged with a literal name. A Visibility field never assigned holds the
 * enum's zero member, Visible.
 */
using Libreria;

namespace CassaHotel.Model
{
    public class ParametriConto : ZENRELORModel
    {
        private string _IntestazioneDocumento;
        public string IntestazioneDocumento
        {
            get { return _IntestazioneDocumento; }
            set { _IntestazioneDocumento = value; OnPropertyChanged("IntestazioneDocumento"); }
        }
        private System.Windows.Visibility _VisibilitaFincatura;
        public System.Windows.Visibility VisibilitaFincatura
        {
            get { return _VisibilitaFincatura; }
            set { _VisibilitaFincatura = value; OnPropertyChanged("VisibilitaFincatura"); }
        }
        private System.Windows.Visibility _VisibilitaImporti;
        public System.Windows.Visibility VisibilitaImporti
        {
            get { return _VisibilitaImporti; }
            set { _VisibilitaImporti = value; OnPropertyChanged("VisibilitaImporti"); }
        }
    }
}
