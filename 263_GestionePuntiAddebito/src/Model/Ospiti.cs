/*
 * Holds an id, a code and a description, with two bool flags, swContiSeparati and
 * swBloccoAddebiti. It also has an optional ValoreSconto with two optional flags beside it, an
 * optional swEscludiProduzione flag and an Arrangiamento text. Every setter stores its value and
 * raises a property-change notification, and nothing here checks one field against another.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Ospiti : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private String codice;

        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private String descrizione;

        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// swContiSeparati and swBloccoAddebiti are non-nullable and default to false. The later
        /// flags are Boolean?, so they can hold null as a third state, and code reading them has to
        /// decide how null counts.
        /// </summary>
        private bool swcontiseparati;

        public bool swContiSeparati
        {
            get { return swcontiseparati; }
            set { swcontiseparati = value; OnPropertyChanged("swContiSeparati"); }
        }

        private bool swbloccoaddebiti;

        public bool swBloccoAddebiti
        {
            get { return swbloccoaddebiti; }
            set { swbloccoaddebiti = value; OnPropertyChanged("swBloccoAddebiti"); }
        }


        /// <summary>
        /// ValoreSconto is nullable and carries no digit attributes, so this class sets no bound on
        /// its size or sign.
        /// </summary>
        private Decimal? valoresconto;

        public Decimal? ValoreSconto
        {
            get { return valoresconto; }
            set { valoresconto = value; OnPropertyChanged("ValoreSconto"); }
        }

        private Boolean? swvalorescontosolofood;

        public Boolean? swValoreScontoSoloFood
        {
            get { return swvalorescontosolofood; }
            set { swvalorescontosolofood = value; OnPropertyChanged("swValoreScontoSoloFood"); }
        }

        private Boolean? swvalosescontoevidenzaprezzi;

        public Boolean? swValoreScontoEvidenzaPrezzi
        {
            get { return swvalosescontoevidenzaprezzi; }
            set { swvalosescontoevidenzaprezzi = value; OnPropertyChanged("swValoreScontoEvidenzaPrezzi"); }
        }

        private Boolean? swfuoriproduzione;

        public Boolean? swEscludiProduzione
        {
            get { return swfuoriproduzione; }
            set { swfuoriproduzione = value; OnPropertyChanged("swFuoriProduzione"); }
        }

        /// <summary>
        /// Arrangiamento has no LunghezzaMax attribute, unlike the length-bounded text fields in
        /// the other models here.
        /// </summary>
        private String arrangiamento;

        public String Arrangiamento
        {
            get { return arrangiamento; }
            set { arrangiamento = value; OnPropertyChanged("Arrangiamento"); }
        }

    }
}
