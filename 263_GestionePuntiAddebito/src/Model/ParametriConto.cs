/*
 * Holds a document heading text and two WPF Visibility values, VisibilitaFincatura and
 * VisibilitaImporti. Each setter raises a property-change notification, so bound elements update
 * when a value is reassigned.
 */
using Libreria;
using System;
using System.Windows;

namespace GestionePuntiAddebito.Model
{
    public class ParametriConto : ZENRELORModel
    {
        private String intestazionedocumento;

        public String IntestazioneDocumento
        {
            get { return intestazionedocumento; }
            set { intestazionedocumento = value; OnPropertyChanged("IntestazioneDocumento"); }
        }

        /// <summary>
        /// The Visibility enum defaults to Visible, so both parts show until a value such as
        /// Collapsed or Hidden is assigned.
        /// </summary>
        private Visibility visibilitafincatura;

        public Visibility VisibilitaFincatura
        {
            get { return visibilitafincatura; }
            set { visibilitafincatura = value; OnPropertyChanged("VisibilitaFincatura"); }
        }

        private Visibility visibilitaimporti;

        public Visibility VisibilitaImporti
        {
            get { return visibilitaimporti; }
            set { visibilitaimporti = value; OnPropertyChanged("VisibilitaImporti"); }
        }

    }
}
