/*
 * Holds a type record of id, Tipo, Codice, Descrizione and two flags, each setter calling
 * OnPropertyChanged; it has no IDataErrorInfo checks of its own.
 */
using System;
using Libreria;

namespace Risorse.Model
{
    /// <summary>
    /// A resource type. Risorse shows bridator Codice through the Tipologia property.
    /// </summary>
    public class Tipologierisorse : ZENRELORModel
    {
        private int id;
        private string tipo;
        private string codice;
        private string descrizione;
        /// <summary>
        /// swcodicetipo is a plain bool defaulting to false, while swobsoleto is nullable and
        /// starts null, so only the second can tell an unset value apart from false.
        /// </summary>
        private bool swcodicetipo;
        private Nullable<bool> swobsoleto;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        /// <summary>
        /// Codice is tagged for at most 10 characters here, fewer than the 20 allowed on
        /// Risorse.Codice; the setter enforces neither limit nor the uppercasing.
        /// </summary>
        [ToUpper(true), LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public bool swCodiceTipo
        {
            get { return swcodicetipo; }
            set { swcodicetipo = value; OnPropertyChanged("swCodiceTipo"); }
        }
        public Nullable<bool> swObsoleto
        {
            get { return swobsoleto; }
            set { swobsoleto = value; OnPropertyChanged("swObsoleto"); }
        }

    }



}
