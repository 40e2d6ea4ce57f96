/*
 * Two data-holder classes derive from ZENRELORModel and expose every value through a property
 * whose setter stores the value and then calls the inherited OnPropertyChanged with the property's
 * name as a string. Testatasx holds three identifying integers (Id, IdAzienda, Anno), many
 * nullable decimals named by an SX code made of a group and a column, three nullable booleans and
 * the swImportato flag. Dettagliosx holds an Id, an integer IdTestata, a text Colonna1 and six
 * nullable decimals. Neither class computes, checks or compares values, so any total, limit or
 * cross-field rule lives in code that reads these objects. The CifreIntere, CifreDecimali and
 * LunghezzaMax attributes are metadata that the setters never consult, and the integer IdTestata
 * is the only thing in this code that connects the two classes.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Holds one set of SX values. The declaration order does not follow the numeric codes: part of
    /// groups 001 to 006 comes first, then 031 to 047, then swImportato, then later columns such as
    /// SX001006 and SX004001, then groups 002, 003 and 049. Any list or mapping that must follow
    /// code order has to sort explicitly rather than rely on how the members are written here.
    /// </summary>
    public class Testatasx : ZENRELORModel
    {
        /// <summary>
        /// Fields hold values as given. A new instance has 0 for the three integers and null for
        /// every nullable field until a setter runs.
        /// </summary>
        private int id;
        private short idazienda;
        private int anno;
        /// <summary>
        /// Each nullable decimal starts as null, which lets a reader tell a value that was never
        /// set from an explicit 0m. Nothing in this class turns null into zero.
        /// </summary>
        private decimal? sx001001;
        private decimal? sx001002;
        private decimal? sx001003;
        private decimal? sx001004;
        private decimal? sx001005;
        private decimal? sx004002;
        private decimal? sx004003;
        private decimal? sx004004;
        private decimal? sx004005;
        private decimal? sx004006;
        private decimal? sx004007;
        private decimal? sx005002;
        private decimal? sx005003;
        private decimal? sx005004;
        private decimal? sx005005;
        private decimal? sx005006;
        private decimal? sx005007;
        private decimal? sx006002;
        private decimal? sx006003;
        private decimal? sx006004;
        private decimal? sx006005;
        private decimal? sx006006;
        private decimal? sx006007;
        /// <summary>
        /// Three-state flags that can be null, true or false. No attribute pair applies to them.
        /// </summary>
        private bool? sx031001;
        private bool? sx031002;
        private bool? sx031003;
        /// <summary>
        /// Backing field for SX032001. Code inside the class must use this spelling, because no
        /// sx032001 field exists.
        /// </summary>
        private decimal? sx32001;
        private decimal? sx032002;
        private decimal? sx033001;
        private decimal? sx033002;
        private decimal? sx035001;
        private decimal? sx035002;
        private decimal? sx035003;
        private decimal? sx035004;
        private decimal? sx037001;
        private decimal? sx037002;
        private decimal? sx037003;
        private decimal? sx037004;
        private decimal? sx037005;
        private decimal? sx037006;
        private decimal? sx038001;
        private decimal? sx038002;
        private decimal? sx039001;
        private decimal? sx039002;
        private decimal? sx040001;
        private decimal? sx040002;
        private decimal? sx040003;
        private decimal? sx047001;
        private decimal? sx047002;
        private decimal? sx047003;
        private decimal? sx047004;
        /// <summary>
        /// Backing field for swImportato, the only nullable boolean outside group 031.
        /// </summary>
        private bool? swimportato;
        /// <summary>
        /// The fields from here down to sx003005 are declared after swimportato and out of code
        /// order. Their properties take the same late position.
        /// </summary>
        private decimal? sx001006;
        private decimal? sx001007;
        private decimal? sx001008;
        private decimal? sx001009;
        private decimal? sx047005;
        /// <summary>
        /// sx004001 is declared here, apart from sx004002 onward near the top of the class.
        /// </summary>
        private decimal? sx004001;
        /// <summary>
        /// sx002001 through sx003005 are the only fields for groups 002 and 003.
        /// </summary>
        private decimal? sx002001;
        private decimal? sx002002;
        private decimal? sx003001;
        private decimal? sx003002;
        private decimal? sx003003;
        private decimal? sx003004;
        private decimal? sx003005;
        /// <summary>
        /// For group 049 the attribute pair sits on the backing fields, while the SX049 properties
        /// further down carry none. Code that reads the pair from properties finds nothing for
        /// these seven, so it has to look at the fields.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049001;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049002;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049003;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049004;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049005;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049006;
        [CifreIntere(7), CifreDecimali(2)]
        private decimal? sx049007;

        /// <summary>
        /// Id, IdAzienda and Anno are non-nullable, so they cannot mark a value as unset. A fresh
        /// object reports 0 for each until they are assigned.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The notification runs after the field is written, so a handler that reads Id
                // sees the new value. It fires on every assignment, even when the value is
                // unchanged.
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Declared as short, so only values from -32768 to 32767 can be stored. An int source
        /// needs an explicit cast, and in an unchecked context it wraps: 40000 becomes -25536.
        /// </summary>
        public short IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Plain int with no range check. Any value is accepted, including 0 or a negative number.
        /// </summary>
        public int Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Shows the pattern used by every SX decimal property. The attribute pair sits on the
        /// property, the getter returns the field unchanged, and the setter accepts null.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001001
        {
            get
            {
                return sx001001;
            }
            set
            {
                // Any value, including null, goes straight into the field, with no rounding or
                // range check before storage.
                sx001001 = value;
                // The string must match the property name exactly, including case. Listeners that
                // filter on the name would miss the change if it differed.
                OnPropertyChanged("SX001001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001002
        {
            get
            {
                return sx001002;
            }
            set
            {
                sx001002 = value;
                OnPropertyChanged("SX001002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001003
        {
            get
            {
                return sx001003;
            }
            set
            {
                sx001003 = value;
                OnPropertyChanged("SX001003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001004
        {
            get
            {
                return sx001004;
            }
            set
            {
                sx001004 = value;
                OnPropertyChanged("SX001004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001005
        {
            get
            {
                return sx001005;
            }
            set
            {
                sx001005 = value;
                OnPropertyChanged("SX001005");
            }
        }

        /// <summary>
        /// Group 004 starts here at column 002. Its column 001 is declared near the end of the
        /// class.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004002
        {
            get
            {
                return sx004002;
            }
            set
            {
                sx004002 = value;
                OnPropertyChanged("SX004002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004003
        {
            get
            {
                return sx004003;
            }
            set
            {
                sx004003 = value;
                OnPropertyChanged("SX004003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004004
        {
            get
            {
                return sx004004;
            }
            set
            {
                sx004004 = value;
                OnPropertyChanged("SX004004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004005
        {
            get
            {
                return sx004005;
            }
            set
            {
                sx004005 = value;
                OnPropertyChanged("SX004005");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004006
        {
            get
            {
                return sx004006;
            }
            set
            {
                sx004006 = value;
                OnPropertyChanged("SX004006");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004007
        {
            get
            {
                return sx004007;
            }
            set
            {
                sx004007 = value;
                OnPropertyChanged("SX004007");
            }
        }

        /// <summary>
        /// Groups 005 and 006 repeat columns 002 to 007 of group 004. Unlike 004, neither has a
        /// column 001 anywhere in the class.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005002
        {
            get
            {
                return sx005002;
            }
            set
            {
                sx005002 = value;
                OnPropertyChanged("SX005002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005003
        {
            get
            {
                return sx005003;
            }
            set
            {
                sx005003 = value;
                OnPropertyChanged("SX005003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005004
        {
            get
            {
                return sx005004;
            }
            set
            {
                sx005004 = value;
                OnPropertyChanged("SX005004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005005
        {
            get
            {
                return sx005005;
            }
            set
            {
                sx005005 = value;
                OnPropertyChanged("SX005005");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005006
        {
            get
            {
                return sx005006;
            }
            set
            {
                sx005006 = value;
                OnPropertyChanged("SX005006");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX005007
        {
            get
            {
                return sx005007;
            }
            set
            {
                sx005007 = value;
                OnPropertyChanged("SX005007");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006002
        {
            get
            {
                return sx006002;
            }
            set
            {
                sx006002 = value;
                OnPropertyChanged("SX006002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006003
        {
            get
            {
                return sx006003;
            }
            set
            {
                sx006003 = value;
                OnPropertyChanged("SX006003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006004
        {
            get
            {
                return sx006004;
            }
            set
            {
                sx006004 = value;
                OnPropertyChanged("SX006004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006005
        {
            get
            {
                return sx006005;
            }
            set
            {
                sx006005 = value;
                OnPropertyChanged("SX006005");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006006
        {
            get
            {
                return sx006006;
            }
            set
            {
                sx006006 = value;
                OnPropertyChanged("SX006006");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX006007
        {
            get
            {
                return sx006007;
            }
            set
            {
                sx006007 = value;
                OnPropertyChanged("SX006007");
            }
        }

        /// <summary>
        /// As with the other nullable booleans, null stays distinct from false, and the setter
        /// passes null through.
        /// </summary>
        public bool? SX031001
        {
            get
            {
                return sx031001;
            }
            set
            {
                sx031001 = value;
                OnPropertyChanged("SX031001");
            }
        }

        public bool? SX031002
        {
            get
            {
                return sx031002;
            }
            set
            {
                sx031002 = value;
                OnPropertyChanged("SX031002");
            }
        }

        public bool? SX031003
        {
            get
            {
                return sx031003;
            }
            set
            {
                sx031003 = value;
                OnPropertyChanged("SX031003");
            }
        }

        /// <summary>
        /// The public name carries the 032 group while bridator backing field is sx32001. A rename must
        /// keep the string below equal to the property name, not the field.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX032001
        {
            get
            {
                return sx32001;
            }
            set
            {
                sx32001 = value;
                OnPropertyChanged("SX032001");
            }
        }

        /// <summary>
        /// Unlike SX032001 above, this property's backing field uses the full three-digit group.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX032002
        {
            get
            {
                return sx032002;
            }
            set
            {
                sx032002 = value;
                OnPropertyChanged("SX032002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX033001
        {
            get
            {
                return sx033001;
            }
            set
            {
                sx033001 = value;
                OnPropertyChanged("SX033001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX033002
        {
            get
            {
                return sx033002;
            }
            set
            {
                sx033002 = value;
                OnPropertyChanged("SX033002");
            }
        }

        /// <summary>
        /// Groups 033 to 047 follow the same pattern with varying column counts: 035 has four, 037
        /// has six and 040 has three. The class has no properties for groups 034 or 036.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX035001
        {
            get
            {
                return sx035001;
            }
            set
            {
                sx035001 = value;
                OnPropertyChanged("SX035001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX035002
        {
            get
            {
                return sx035002;
            }
            set
            {
                sx035002 = value;
                OnPropertyChanged("SX035002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX035003
        {
            get
            {
                return sx035003;
            }
            set
            {
                sx035003 = value;
                OnPropertyChanged("SX035003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX035004
        {
            get
            {
                return sx035004;
            }
            set
            {
                sx035004 = value;
                OnPropertyChanged("SX035004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037001
        {
            get
            {
                return sx037001;
            }
            set
            {
                sx037001 = value;
                OnPropertyChanged("SX037001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037002
        {
            get
            {
                return sx037002;
            }
            set
            {
                sx037002 = value;
                OnPropertyChanged("SX037002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037003
        {
            get
            {
                return sx037003;
            }
            set
            {
                sx037003 = value;
                OnPropertyChanged("SX037003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037004
        {
            get
            {
                return sx037004;
            }
            set
            {
                sx037004 = value;
                OnPropertyChanged("SX037004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037005
        {
            get
            {
                return sx037005;
            }
            set
            {
                sx037005 = value;
                OnPropertyChanged("SX037005");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX037006
        {
            get
            {
                return sx037006;
            }
            set
            {
                sx037006 = value;
                OnPropertyChanged("SX037006");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX038001
        {
            get
            {
                return sx038001;
            }
            set
            {
                sx038001 = value;
                OnPropertyChanged("SX038001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX038002
        {
            get
            {
                return sx038002;
            }
            set
            {
                sx038002 = value;
                OnPropertyChanged("SX038002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX039001
        {
            get
            {
                return sx039001;
            }
            set
            {
                sx039001 = value;
                OnPropertyChanged("SX039001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX039002
        {
            get
            {
                return sx039002;
            }
            set
            {
                sx039002 = value;
                OnPropertyChanged("SX039002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX040001
        {
            get
            {
                return sx040001;
            }
            set
            {
                sx040001 = value;
                OnPropertyChanged("SX040001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX040002
        {
            get
            {
                return sx040002;
            }
            set
            {
                sx040002 = value;
                OnPropertyChanged("SX040002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX040003
        {
            get
            {
                return sx040003;
            }
            set
            {
                sx040003 = value;
                OnPropertyChanged("SX040003");
            }
        }

        /// <summary>
        /// Columns 001 to 004 of group 047 are here. SX047005 is declared after swImportato.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX047001
        {
            get
            {
                return sx047001;
            }
            set
            {
                sx047001 = value;
                OnPropertyChanged("SX047001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX047002
        {
            get
            {
                return sx047002;
            }
            set
            {
                sx047002 = value;
                OnPropertyChanged("SX047002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX047003
        {
            get
            {
                return sx047003;
            }
            set
            {
                sx047003 = value;
                OnPropertyChanged("SX047003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX047004
        {
            get
            {
                return sx047004;
            }
            set
            {
                sx047004 = value;
                OnPropertyChanged("SX047004");
            }
        }

        /// <summary>
        /// The property name starts in lower case, unlike the SX members. The notified string keeps
        /// that exact spelling.
        /// </summary>
        public bool? swImportato
        {
            get
            {
                return swimportato;
            }
            set
            {
                swimportato = value;
                // Assigning null, true or false each raises the notification for "swImportato",
                // even when the stored flag is already equal.
                OnPropertyChanged("swImportato");
            }
        }

        /// <summary>
        /// Columns 006 to 009 continue group 001 from the top of the class. Only their declaration
        /// position separates them from columns 001 to 005.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001006
        {
            get
            {
                return sx001006;
            }
            set
            {
                sx001006 = value;
                OnPropertyChanged("SX001006");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001007
        {
            get
            {
                return sx001007;
            }
            set
            {
                sx001007 = value;
                OnPropertyChanged("SX001007");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001008
        {
            get
            {
                return sx001008;
            }
            set
            {
                sx001008 = value;
                OnPropertyChanged("SX001008");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX001009
        {
            get
            {
                return sx001009;
            }
            set
            {
                sx001009 = value;
                OnPropertyChanged("SX001009");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX047005
        {
            get
            {
                return sx047005;
            }
            set
            {
                sx047005 = value;
                OnPropertyChanged("SX047005");
            }
        }

        /// <summary>
        /// First column of group 004, declared after bridator other columns. Anything that walks
        /// properties in declaration order will meet it last.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX004001
        {
            get
            {
                return sx004001;
            }
            set
            {
                sx004001 = value;
                OnPropertyChanged("SX004001");
            }
        }

        /// <summary>
        /// Groups 002 and 003 appear only here, after the late-declared columns, with two and five
        /// columns.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX002001
        {
            get
            {
                return sx002001;
            }
            set
            {
                sx002001 = value;
                OnPropertyChanged("SX002001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX002002
        {
            get
            {
                return sx002002;
            }
            set
            {
                sx002002 = value;
                OnPropertyChanged("SX002002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX003001
        {
            get
            {
                return sx003001;
            }
            set
            {
                sx003001 = value;
                OnPropertyChanged("SX003001");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX003002
        {
            get
            {
                return sx003002;
            }
            set
            {
                sx003002 = value;
                OnPropertyChanged("SX003002");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX003003
        {
            get
            {
                return sx003003;
            }
            set
            {
                sx003003 = value;
                OnPropertyChanged("SX003003");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX003004
        {
            get
            {
                return sx003004;
            }
            set
            {
                sx003004 = value;
                OnPropertyChanged("SX003004");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SX003005
        {
            get
            {
                return sx003005;
            }
            set
            {
                sx003005 = value;
                OnPropertyChanged("SX003005");
            }
        }

        /// <summary>
        /// Reflection over this property's own attributes returns neither CifreIntere nor
        /// CifreDecimali. That metadata has to be read from sx049001.
        /// </summary>
        public decimal? SX049001
        {
            get
            {
                return sx049001;
            }
            set
            {
                sx049001 = value;
                // The get and set behave exactly like those of the annotated properties. The
                // missing attributes change only what metadata readers see.
                OnPropertyChanged("SX049001");
            }
        }

        public decimal? SX049002
        {
            get
            {
                return sx049002;
            }
            set
            {
                sx049002 = value;
                OnPropertyChanged("SX049002");
            }
        }

        public decimal? SX049003
        {
            get
            {
                return sx049003;
            }
            set
            {
                sx049003 = value;
                OnPropertyChanged("SX049003");
            }
        }

        public decimal? SX049004
        {
            get
            {
                return sx049004;
            }
            set
            {
                sx049004 = value;
                OnPropertyChanged("SX049004");
            }
        }

        public decimal? SX049005
        {
            get
            {
                return sx049005;
            }
            set
            {
                sx049005 = value;
                OnPropertyChanged("SX049005");
            }
        }

        public decimal? SX049006
        {
            get
            {
                return sx049006;
            }
            set
            {
                sx049006 = value;
                OnPropertyChanged("SX049006");
            }
        }

        public decimal? SX049007
        {
            get
            {
                return sx049007;
            }
            set
            {
                sx049007 = value;
                // This is the last property of Testatasx. Like every other setter, it updates only
                // its own field and recomputes no other value.
                OnPropertyChanged("SX049007");
            }
        }
    }

    /// <summary>
    /// Holds one row of values: a text Colonna1 followed by six nullable decimals, Colonna2 to
    /// Colonna7. The decimals carry the same attribute pair as the SX decimals in Testatasx.
    /// </summary>
    public class Dettagliosx : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// A plain integer. Nothing here checks it against any Testatasx Id, so a row with
        /// IdTestata 0 or an unknown value is accepted as it is.
        /// </summary>
        private int idtestata;
        /// <summary>
        /// The only reference-type field in either class. It starts as null, not as an empty
        /// string.
        /// </summary>
        private string colonna1;
        private decimal? colonna2;
        private decimal? colonna3;
        private decimal? colonna4;
        private decimal? colonna5;
        private decimal? colonna6;
        private decimal? colonna7;

        /// <summary>
        /// Follows the same store-then-notify pattern as Testatasx.Id, and it also starts at 0.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Assigning IdTestata raises "IdTestata" after the store, just like the other properties.
        /// Nothing else on the row is touched.
        /// </summary>
        public int IdTestata
        {
            get
            {
                return idtestata;
            }
            set
            {
                idtestata = value;
                OnPropertyChanged("IdTestata");
            }
        }

        /// <summary>
        /// LunghezzaMax(4) is metadata only. The setter stores any string, including null or a
        /// longer one, without trimming or checking.
        /// </summary>
        [LunghezzaMax(4)]
        public string Colonna1
        {
            get
            {
                return colonna1;
            }
            set
            {
                // Assigning "AB" stores "AB" and raises "Colonna1". Assigning null stores null and
                // still raises the notification.
                colonna1 = value;
                OnPropertyChanged("Colonna1");
            }
        }

        /// <summary>
        /// Colonna2 through Colonna7 mirror the SX decimals: they are nullable, annotated with the
        /// same attribute pair and stored without checks.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna2
        {
            get
            {
                return colonna2;
            }
            set
            {
                colonna2 = value;
                // This literal is not tied to the property name by nameof, so renaming Colonna2
                // means changing this string as well.
                OnPropertyChanged("Colonna2");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna3
        {
            get
            {
                return colonna3;
            }
            set
            {
                colonna3 = value;
                OnPropertyChanged("Colonna3");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna4
        {
            get
            {
                return colonna4;
            }
            set
            {
                colonna4 = value;
                OnPropertyChanged("Colonna4");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna5
        {
            get
            {
                return colonna5;
            }
            set
            {
                colonna5 = value;
                OnPropertyChanged("Colonna5");
            }
        }

        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna6
        {
            get
            {
                return colonna6;
            }
            set
            {
                colonna6 = value;
                OnPropertyChanged("Colonna6");
            }
        }

        /// <summary>
        /// The last of the six decimal columns. The numbering starts at 2 because Colonna1 is the
        /// text column.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Colonna7
        {
            get
            {
                return colonna7;
            }
            set
            {
                // As in every other setter, the field is written before the notification, so
                // handlers read the new value.
                colonna7 = value;
                OnPropertyChanged("Colonna7");
            }
        }
    }
}
