/*
 * One pay value ready to be written for a contract: the local contract, element and level it
 * applies to, the decorrenza it starts from, and the amount. aggiornacontrattoZENRELOR builds a
 * list of these from a service update and passes the whole list to the provider in one call.
 */
using System;

namespace UpdateContratti.Model
{
    public class daaggiornare
    {
        int idcontratto;
        public int IdContratto
        {
            get { return idcontratto; }
            set
            {
                idcontratto = value;
            }
        }
        int idelemento;
        public int IdElemento
        {
            get { return idelemento; }
            set
            {
                idelemento = value;
            }
        }
        int idlivellodnr;
        /// <summary>
        /// Filled with the local level Id (Livello.Id), not with the service level's id.
        /// </summary>
        public int IdLivelloZENRELOR
        {
            get { return idlivellodnr; }
            set
            {
                idlivellodnr = value;
            }
        }

        DateTime decorrenza;
        public DateTime Decorrenza
        {
            get { return decorrenza; }
            set
            {
                decorrenza = value;
            }
        }

        decimal valore;
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
            }
        }

    }
}
