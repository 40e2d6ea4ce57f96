/*
 * Plain data holder for one group member's name, sex, birth place and birth date, with no change
 * notification; DataNascita is kept as text, not as a DateTime.
 */
using System;

namespace SchedeNotifica.Model
{
    public class ComponentiGruppo
    {
        public String Nome
        {
            get;
            set;
        }
        public String Sesso
        {
            get;
            set;
        }

        public String LuogoNascita
        {
            get;
            set;
        }

        public String DataNascita
        {
            get;
            set;
        }
    }
}
