/*
 * Bindable record for a code with a description, an optional Dal–Al date range, four nullable
 * request flags and an IndiceTag. Each setter raises OnPropertyChanged with its own property name,
 * and none of them validates or converts the value.
 */
using Libreria;
using System;
using GestioneAnagrafica.Model;
namespace Aziende.Model
    {
    public class Codicidm:ZENRELORModel
        {
        string codice;
        string descrizione;
        DateTime? dal;
        DateTime? al;
        bool? swflagrichiesta1;
        bool? swflagrichiesta2;
        bool? swflagrichiesta3;
        bool? swflagrichiesta4;
        short? indicetag;

        /// <summary>
        /// ToUpper(true) is attached, but the setter does not change case, so assigning "ab" stores
        /// "ab".
        /// </summary>
        [LunghezzaMax(4)]
        [ToUpper(true)]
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
        /// Both ends of the range are nullable and independent. Nothing here requires Dal to come
        /// before Al, or either of them to be set.
        /// </summary>
        public DateTime? Dal
            {
            get { return dal; }
            set { dal = value; OnPropertyChanged("Dal"); }
            }

        public DateTime? Al
            {
            get { return al; }
            set { al = value; OnPropertyChanged("Al"); }
            }

        /// <summary>
        /// Four separate nullable flags, each of which treats null as distinct from false.
        /// </summary>
        public bool? swFlagRichiesta1
            {
            get { return swflagrichiesta1; }
            set { swflagrichiesta1 = value; OnPropertyChanged("swFlagRichiesta1"); }
            }

        public bool? swFlagRichiesta2
            {
            get { return swflagrichiesta2; }
            set { swflagrichiesta2 = value; OnPropertyChanged("swFlagRichiesta2"); }
            }

        public bool? swFlagRichiesta3
            {
            get { return swflagrichiesta3; }
            set { swflagrichiesta3 = value; OnPropertyChanged("swFlagRichiesta3"); }
            }

        public bool? swFlagRichiesta4
            {
            get { return swflagrichiesta4; }
            set { swflagrichiesta4 = value; OnPropertyChanged("swFlagRichiesta4"); }
            }

        [CifreIntere(3)]
        public short? IndiceTag
            {
            get { return indicetag; }
            set { indicetag = value; OnPropertyChanged("IndiceTag"); }
            }
        }
    }
