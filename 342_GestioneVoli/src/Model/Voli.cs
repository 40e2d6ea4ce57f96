/*
 * Flight record and its display variant, both bindable: every setter stores the value and then
 * raises a change notification named after the property. Voli holds the stored fields, read from
 * and saved to the flight table by the view model. VisualizzazioneVoli adds two text fields that
 * the view model fills when it builds list rows. When a row is edited, its properties go back into
 * a plain Voli.
 */
using System;
using Libreria;

namespace GestioneVoli.Model
{
    public class Voli : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string tipo;
        private int idaeroporto;
        private TimeSpan coachorainizio;
        private TimeSpan coachorafine;
        private TimeSpan taxiora;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        /// <summary>
        /// Tipo, IdAeroporto and the three times carry OrdineClasse values 0 to 4 in declaration
        /// order. Id, Codice and Descrizione carry none.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        [OrdineClasse(Valore = 1)]
        public int IdAeroporto
        {
            get { return idaeroporto; }
            set { idaeroporto = value; OnPropertyChanged("IdAeroporto"); }
        }
        [OrdineClasse(Valore = 2)]
        public TimeSpan CoachOraInizio
        {
            get { return coachorainizio; }
            set { coachorainizio = value; OnPropertyChanged("CoachOraInizio"); }
        }
        [OrdineClasse(Valore = 3)]
        public TimeSpan CoachOraFine
        {
            get { return coachorafine; }
            set { coachorafine = value; OnPropertyChanged("CoachOraFine"); }
        }
        [OrdineClasse(Valore = 4)]
        public TimeSpan TaxiOra
        {
            get { return taxiora; }
            set { taxiora = value; OnPropertyChanged("TaxiOra"); }
        }

    }

    /// <summary>
    /// List-row form of a flight. The two extra strings are only computed for display and are not
    /// part of Voli.
    /// </summary>
    public class VisualizzazioneVoli : Voli
    {
        private string descrizioneaeroporto;
        private string descrizioneore;


        public string DescrizioneAeroporto
        {
            get { return descrizioneaeroporto; }
            set { descrizioneaeroporto = value; OnPropertyChanged("DescrizioneAeroporto"); }
        }

        /// <summary>
        /// Built by LeggiVoli as "Bus: start - end   Taxi: time", with five spaces in place of each
        /// zero time.
        /// </summary>
        public string DescrizioneOre
        {
            get { return descrizioneore; }
            set { descrizioneore = value; OnPropertyChanged("DescrizioneOre"); }
        }

    }
}
