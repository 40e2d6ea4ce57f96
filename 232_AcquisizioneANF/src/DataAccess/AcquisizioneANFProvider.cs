using System.Linq.Expressions;

namespace AcquisizioneANF.DataAccess
{
    public class AcquisizioneANFProvider
    {

        #region Helper

        /// <summary>
        /// Months are encoded as year*100+month. Example: 202401 gives 202312, and 202405 gives
        /// 202404.
        /// </summary>
        private int meseprecedente(int mese)
        {
            int anno = mese / 100;
            int meseresto = mese % 100;
            meseresto--;
            if (meseresto == 0)
            {
                meseresto = 12;
                anno--;
            }
            return (anno * 100) + meseresto;
        }
        /// <summary>
        /// Same encoding with a carry into the next year. Example: 202312 gives 202401.
        /// </summary>
        private int mesesuccessivo(int mese)
        {
            int anno = mese / 100;
            int meseresto = mese % 100;
            meseresto++;
            if (meseresto > 12)
            {
                meseresto = 1;
                anno++;
            }
            return (anno * 100) + meseresto;
        }
        #endregion

        public AcquisizioneANFProvider()
        {           
        }
    }
}
