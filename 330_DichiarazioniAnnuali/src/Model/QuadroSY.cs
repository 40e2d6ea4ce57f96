/*
 * Holds one set of SY values as a bindable object, alongside the identifiers Id, IdAzienda, Anno
 * and IdEstinto. Every property stores its argument in a private field and then calls
 * OnPropertyChanged with its own name, with no checks, conversions or cross-field logic. Columns
 * are grouped by the three-digit block in their names: blocks 002 to 006 share one shape, 007 to
 * 011 a second, and 012 to 015 a third. Limits appear only as LunghezzaMax, CifreIntere and
 * CifreDecimali attributes. The setters never consult these attributes, so a value of any length
 * or scale is stored as given.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model;

/// <summary>
/// Quadrosy derives from ZENRELORModel, through which OnPropertyChanged is reached. It declares no
/// constructor, so every non-nullable identifier starts at 0 and every nullable column and string
/// starts as null.
/// </summary>
public class Quadrosy : ZENRELORModel
{
    
    /// <summary>
    /// The non-nullable identifiers read 0 when nothing assigns them, which cannot be told apart
    /// from an explicit 0.
    /// </summary>
    private int id;
    private short idazienda;
    private int anno;
    /// <summary>
    /// IdEstinto is the only nullable identifier, so null here means no value rather than 0.
    /// </summary>
    private int? idestinto;
    
    /// <summary>
    /// Blocks 002 to 006 each repeat five columns: two strings, two decimals and one three-state
    /// bool. For example, SY003005 can hold true, false or null.
    /// </summary>
    private string sy002001;
    private string sy002002;
    private decimal? sy002003;
    private decimal? sy002004;
    private bool? sy002005;
    private string sy003001;
    private string sy003002;
    private decimal? sy003003;
    private decimal? sy003004;
    private bool? sy003005;
    private string sy004001;
    private string sy004002;
    private decimal? sy004003;
    private decimal? sy004004;
    private bool? sy004005;
    private string sy005001;
    private string sy005002;
    private decimal? sy005003;
    private decimal? sy005004;
    private bool? sy005005;
    private string sy006001;
    private string sy006002;
    private decimal? sy006003;
    private decimal? sy006004;
    private bool? sy006005;
    /// <summary>
    /// Block 007 has one string column, then decimal? columns at the even suffixes 002 to 010 and
    /// short? columns at the odd suffixes 003 to 011. The fields are declared grouped by type
    /// rather than in suffix order.
    /// </summary>
    private string sy007001;
    private decimal? sy007002;
    /// <summary>
    /// The short? columns accept only -32768 to 32767. An int such as 40000 must be cast before it
    /// reaches the setter; an unchecked cast wraps it to -25536, and a checked cast throws.
    /// </summary>
    private short? sy007003;
    private decimal? sy007004;
    private decimal? sy007006;
    private decimal? sy007008;
    private decimal? sy007010;
    private short? sy007005;
    private short? sy007007;
    private short? sy007009;
    private short? sy007011;
    /// <summary>
    /// Blocks 008 to 011 follow block 007's shape but are declared column by column across the four
    /// blocks. SY008001 to SY011001 sit together, then the 002 decimals of all four, then the 003
    /// shorts, and so on.
    /// </summary>
    private string sy008001;
    private string sy009001;
    private string sy010001;
    private string sy011001;
    private decimal? sy008002;
    private decimal? sy009002;
    private decimal? sy010002;
    private decimal? sy011002;
    private short? sy008003;
    private short? sy009003;
    private short? sy010003;
    private short? sy011003;
    private decimal? sy008004;
    private decimal? sy009004;
    private decimal? sy010004;
    private decimal? sy011004;
    private short? sy008005;
    private short? sy009005;
    private short? sy010005;
    private short? sy011005;
    private decimal? sy008006;
    private decimal? sy009006;
    private decimal? sy010006;
    private decimal? sy011006;
    private short? sy008007;
    private short? sy009007;
    private short? sy010007;
    private short? sy011007;
    private decimal? sy008008;
    private decimal? sy009008;
    private decimal? sy010008;
    private decimal? sy011008;
    private short? sy008009;
    private short? sy009009;
    private short? sy010009;
    private decimal? sy008010;
    private decimal? sy009010;
    private decimal? sy010010;
    private decimal? sy011010;
    private short? sy008011;
    private short? sy009011;
    private short? sy010011;
    private short? sy011011;
    private string sy012001;
    private string sy013001;
    private string sy014001;
    private string sy015001;
    private decimal? sy012002;
    private decimal? sy013002;
    private decimal? sy014002;
    private decimal? sy015002;
    private decimal? sy012003;
    private decimal? sy013003;
    private decimal? sy014003;
    private decimal? sy015003;
    /// <summary>
    /// SY011009 is declared here, after block 015, rather than beside SY008009 to SY010009. Its
    /// property likewise sits near the end of the class.
    /// </summary>
    private short? sy011009;
    /// <summary>
    /// swimportato and progressivo sit outside the SY blocks, and both are nullable.
    /// </summary>
    private bool? swimportato;
    private int? progressivo;
    
    
    /// <summary>
    /// The identifier properties follow the same store-then-notify pattern as the SY columns and
    /// are not checked anywhere in this class.
    /// </summary>
    public int Id
    {
        get => id;
        // Each setter assigns before notifying, so a listener that reads the property during the
        // notification sees the new value. No equality check is made, so assigning the value
        // already held notifies again.
        set
        {
            id = value;
            // The name is passed as a string literal rather than derived by the compiler. Renaming
            // the property without updating the string leaves the two out of step.
            OnPropertyChanged("Id");
        }
    }
    
    /// <summary>
    /// IdAzienda is a short, so a value above 32767 cannot be stored; Quadrosyesteri uses the same
    /// type for it.
    /// </summary>
    public short IdAzienda
    {
        get => idazienda;
        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }
    
    /// <summary>
    /// Anno accepts any int, including 0 and negative values; nothing here ties it to IdEstinto or
    /// the SY columns.
    /// </summary>
    public int Anno
    {
        get => anno;
        set
        {
            anno = value;
            OnPropertyChanged("Anno");
        }
    }
    
    public int? IdEstinto
    {
        get => idestinto;
        set
        {
            idestinto = value;
            OnPropertyChanged("IdEstinto");
        }
    }
    
    /// <summary>
    /// LunghezzaMax(16) is only metadata at this point. The setter stores a string of any length,
    /// including null or empty, without consulting it.
    /// </summary>
    [LunghezzaMax(16)]
    public string SY002001
    {
        get => sy002001;
        set
        {
            sy002001 = value;
            OnPropertyChanged("SY002001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY002002
    {
        get => sy002002;
        set
        {
            sy002002 = value;
            OnPropertyChanged("SY002002");
        }
    }
    
    /// <summary>
    /// Every decimal? column in the class carries this same CifreIntere(7) and CifreDecimali(2)
    /// pair. The setter keeps the value at whatever scale it arrives with, so 1.005m is stored as
    /// 1.005m.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY002003
    {
        get => sy002003;
        set
        {
            sy002003 = value;
            OnPropertyChanged("SY002003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY002004
    {
        get => sy002004;
        set
        {
            sy002004 = value;
            OnPropertyChanged("SY002004");
        }
    }
    
    /// <summary>
    /// The bool? columns carry no attribute, and null is kept distinct from false.
    /// </summary>
    public bool? SY002005
    {
        get => sy002005;
        set
        {
            sy002005 = value;
            OnPropertyChanged("SY002005");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY003001
    {
        get => sy003001;
        set
        {
            sy003001 = value;
            OnPropertyChanged("SY003001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY003002
    {
        get => sy003002;
        set
        {
            sy003002 = value;
            OnPropertyChanged("SY003002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY003003
    {
        get => sy003003;
        set
        {
            sy003003 = value;
            OnPropertyChanged("SY003003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY003004
    {
        get => sy003004;
        set
        {
            sy003004 = value;
            OnPropertyChanged("SY003004");
        }
    }
    
    public bool? SY003005
    {
        get => sy003005;
        set
        {
            sy003005 = value;
            OnPropertyChanged("SY003005");
        }
    }
    
    /// <summary>
    /// Block 004 repeats block 002's five-column layout with the same attributes, as do blocks 005
    /// and 006 below.
    /// </summary>
    [LunghezzaMax(16)]
    public string SY004001
    {
        get => sy004001;
        set
        {
            sy004001 = value;
            OnPropertyChanged("SY004001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY004002
    {
        get => sy004002;
        set
        {
            sy004002 = value;
            OnPropertyChanged("SY004002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY004003
    {
        get => sy004003;
        set
        {
            sy004003 = value;
            OnPropertyChanged("SY004003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY004004
    {
        get => sy004004;
        set
        {
            sy004004 = value;
            OnPropertyChanged("SY004004");
        }
    }
    
    public bool? SY004005
    {
        get => sy004005;
        set
        {
            sy004005 = value;
            OnPropertyChanged("SY004005");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY005001
    {
        get => sy005001;
        set
        {
            sy005001 = value;
            OnPropertyChanged("SY005001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY005002
    {
        get => sy005002;
        set
        {
            sy005002 = value;
            OnPropertyChanged("SY005002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY005003
    {
        get => sy005003;
        set
        {
            sy005003 = value;
            OnPropertyChanged("SY005003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY005004
    {
        get => sy005004;
        set
        {
            sy005004 = value;
            OnPropertyChanged("SY005004");
        }
    }
    
    public bool? SY005005
    {
        get => sy005005;
        set
        {
            sy005005 = value;
            OnPropertyChanged("SY005005");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY006001
    {
        get => sy006001;
        set
        {
            sy006001 = value;
            OnPropertyChanged("SY006001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY006002
    {
        get => sy006002;
        set
        {
            sy006002 = value;
            OnPropertyChanged("SY006002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY006003
    {
        get => sy006003;
        set
        {
            sy006003 = value;
            OnPropertyChanged("SY006003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY006004
    {
        get => sy006004;
        set
        {
            sy006004 = value;
            OnPropertyChanged("SY006004");
        }
    }
    
    /// <summary>
    /// SY006005 closes the last block with the two-string, two-decimal, one-bool layout.
    /// </summary>
    public bool? SY006005
    {
        get => sy006005;
        set
        {
            sy006005 = value;
            OnPropertyChanged("SY006005");
        }
    }
    
    /// <summary>
    /// Block 007 starts with its single string column; unlike blocks 002 to 006, there is no second
    /// string and no bool.
    /// </summary>
    [LunghezzaMax(16)]
    public string SY007001
    {
        get => sy007001;
        set
        {
            sy007001 = value;
            OnPropertyChanged("SY007001");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY007002
    {
        get => sy007002;
        set
        {
            sy007002 = value;
            OnPropertyChanged("SY007002");
        }
    }
    
    /// <summary>
    /// SY007003 is placed between the decimal columns SY007002 and SY007004 but, like the other odd
    /// suffixes in this block, holds a short? with no attribute.
    /// </summary>
    public short? SY007003
    {
        get => sy007003;
        set
        {
            sy007003 = value;
            OnPropertyChanged("SY007003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY007004
    {
        get => sy007004;
        set
        {
            sy007004 = value;
            OnPropertyChanged("SY007004");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY007006
    {
        get => sy007006;
        set
        {
            sy007006 = value;
            OnPropertyChanged("SY007006");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY007008
    {
        get => sy007008;
        set
        {
            sy007008 = value;
            OnPropertyChanged("SY007008");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY007010
    {
        get => sy007010;
        set
        {
            sy007010 = value;
            OnPropertyChanged("SY007010");
        }
    }
    
    /// <summary>
    /// The remaining odd-suffix short? columns of block 007 come after all of its decimals, so
    /// property order here does not follow suffix order.
    /// </summary>
    public short? SY007005
    {
        get => sy007005;
        set
        {
            sy007005 = value;
            OnPropertyChanged("SY007005");
        }
    }
    
    public short? SY007007
    {
        get => sy007007;
        set
        {
            sy007007 = value;
            OnPropertyChanged("SY007007");
        }
    }
    
    public short? SY007009
    {
        get => sy007009;
        set
        {
            sy007009 = value;
            OnPropertyChanged("SY007009");
        }
    }
    
    public short? SY007011
    {
        get => sy007011;
        set
        {
            sy007011 = value;
            OnPropertyChanged("SY007011");
        }
    }
    
    /// <summary>
    /// From here, the block 008 to 011 properties run column by column: the 001 strings for all
    /// four blocks, then the 002 decimals, then the 003 shorts, alternating type up to suffix 011.
    /// </summary>
    [LunghezzaMax(16)]
    public string SY008001
    {
        get => sy008001;
        set
        {
            sy008001 = value;
            OnPropertyChanged("SY008001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY009001
    {
        get => sy009001;
        set
        {
            sy009001 = value;
            OnPropertyChanged("SY009001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY010001
    {
        get => sy010001;
        set
        {
            sy010001 = value;
            OnPropertyChanged("SY010001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY011001
    {
        get => sy011001;
        set
        {
            sy011001 = value;
            OnPropertyChanged("SY011001");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY008002
    {
        get => sy008002;
        set
        {
            sy008002 = value;
            OnPropertyChanged("SY008002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY009002
    {
        get => sy009002;
        set
        {
            sy009002 = value;
            OnPropertyChanged("SY009002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY010002
    {
        get => sy010002;
        set
        {
            sy010002 = value;
            OnPropertyChanged("SY010002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY011002
    {
        get => sy011002;
        set
        {
            sy011002 = value;
            OnPropertyChanged("SY011002");
        }
    }
    
    /// <summary>
    /// The 003 shorts, like every short? column in the class, carry no attribute, so only the
    /// type's own range limits them.
    /// </summary>
    public short? SY008003
    {
        get => sy008003;
        set
        {
            sy008003 = value;
            OnPropertyChanged("SY008003");
        }
    }
    
    public short? SY009003
    {
        get => sy009003;
        set
        {
            sy009003 = value;
            OnPropertyChanged("SY009003");
        }
    }
    
    public short? SY010003
    {
        get => sy010003;
        set
        {
            sy010003 = value;
            OnPropertyChanged("SY010003");
        }
    }
    
    public short? SY011003
    {
        get => sy011003;
        set
        {
            sy011003 = value;
            OnPropertyChanged("SY011003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY008004
    {
        get => sy008004;
        set
        {
            sy008004 = value;
            OnPropertyChanged("SY008004");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY009004
    {
        get => sy009004;
        set
        {
            sy009004 = value;
            OnPropertyChanged("SY009004");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY010004
    {
        get => sy010004;
        set
        {
            sy010004 = value;
            OnPropertyChanged("SY010004");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY011004
    {
        get => sy011004;
        set
        {
            sy011004 = value;
            OnPropertyChanged("SY011004");
        }
    }
    
    public short? SY008005
    {
        get => sy008005;
        set
        {
            sy008005 = value;
            OnPropertyChanged("SY008005");
        }
    }
    
    public short? SY009005
    {
        get => sy009005;
        set
        {
            sy009005 = value;
            OnPropertyChanged("SY009005");
        }
    }
    
    public short? SY010005
    {
        get => sy010005;
        set
        {
            sy010005 = value;
            OnPropertyChanged("SY010005");
        }
    }
    
    public short? SY011005
    {
        get => sy011005;
        set
        {
            sy011005 = value;
            OnPropertyChanged("SY011005");
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY008006
    {
        get => sy008006;
        set
        {
            sy008006 = value;
            OnPropertyChanged("SY008006");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY009006
    {
        get => sy009006;
        set
        {
            sy009006 = value;
            OnPropertyChanged("SY009006");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY010006
    {
        get => sy010006;
        set
        {
            sy010006 = value;
            OnPropertyChanged("SY010006");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY011006
    {
        get => sy011006;
        set
        {
            sy011006 = value;
            OnPropertyChanged("SY011006");
        }
    }
    
    public short? SY008007
    {
        get => sy008007;
        set
        {
            sy008007 = value;
            OnPropertyChanged("SY008007");
        }
    }
    
    public short? SY009007
    {
        get => sy009007;
        set
        {
            sy009007 = value;
            OnPropertyChanged("SY009007");
        }
    }
    
    public short? SY010007
    {
        get => sy010007;
        set
        {
            sy010007 = value;
            OnPropertyChanged("SY010007");
        }
    }
    
    public short? SY011007
    {
        get => sy011007;
        set
        {
            sy011007 = value;
            OnPropertyChanged("SY011007");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY008008
    {
        get => sy008008;
        set
        {
            sy008008 = value;
            OnPropertyChanged("SY008008");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY009008
    {
        get => sy009008;
        set
        {
            sy009008 = value;
            OnPropertyChanged("SY009008");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY010008
    {
        get => sy010008;
        set
        {
            sy010008 = value;
            OnPropertyChanged("SY010008");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY011008
    {
        get => sy011008;
        set
        {
            sy011008 = value;
            OnPropertyChanged("SY011008");
        }
    }
    
    /// <summary>
    /// Only three 009 shorts appear in this run; SY011009 is declared near the end of the class and
    /// behaves the same way.
    /// </summary>
    public short? SY008009
    {
        get => sy008009;
        set
        {
            sy008009 = value;
            OnPropertyChanged("SY008009");
        }
    }
    
    public short? SY009009
    {
        get => sy009009;
        set
        {
            sy009009 = value;
            OnPropertyChanged("SY009009");
        }
    }
    
    public short? SY010009
    {
        get => sy010009;
        set
        {
            sy010009 = value;
            OnPropertyChanged("SY010009");
        }
    }

    /// <summary>
    /// The 010 decimals resume the alternation after the 009 shorts, with all four blocks present.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY008010
    {
        get => sy008010;
        set
        {
            sy008010 = value;
            OnPropertyChanged("SY008010");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY009010
    {
        get => sy009010;
        set
        {
            sy009010 = value;
            OnPropertyChanged("SY009010");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY010010
    {
        get => sy010010;
        set
        {
            sy010010 = value;
            OnPropertyChanged("SY010010");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY011010
    {
        get => sy011010;
        set
        {
            sy011010 = value;
            OnPropertyChanged("SY011010");
        }
    }
    
    public short? SY008011
    {
        get => sy008011;
        set
        {
            sy008011 = value;
            OnPropertyChanged("SY008011");
        }
    }
    
    public short? SY009011
    {
        get => sy009011;
        set
        {
            sy009011 = value;
            OnPropertyChanged("SY009011");
        }
    }
    
    public short? SY010011
    {
        get => sy010011;
        set
        {
            sy010011 = value;
            OnPropertyChanged("SY010011");
        }
    }
    
    public short? SY011011
    {
        get => sy011011;
        set
        {
            sy011011 = value;
            OnPropertyChanged("SY011011");
        }
    }
    
    /// <summary>
    /// Blocks 012 to 015 have one string column and two decimal columns each, with no short or bool
    /// columns, again ordered column by column across the four blocks.
    /// </summary>
    [LunghezzaMax(16)]
    public string SY012001
    {
        get => sy012001;
        set
        {
            sy012001 = value;
            OnPropertyChanged("SY012001");
        }
    }

    [LunghezzaMax(16)]
    public string SY013001
    {
        get => sy013001;
        set
        {
            sy013001 = value;
            OnPropertyChanged("SY013001");
        }
    }
    
    [LunghezzaMax(16)]
    public string SY014001
    {
        get => sy014001;
        set
        {
            sy014001 = value;
            OnPropertyChanged("SY014001");
        }
    }    
    
    [LunghezzaMax(16)]
    public string SY015001
    {
        get => sy015001;
        set
        {
            sy015001 = value;
            OnPropertyChanged("SY015001");
        }
    }    
    
    /// <summary>
    /// The 002 and 003 columns of blocks 012 to 015 are both decimals, unlike the decimal/short
    /// alternation of blocks 007 to 011.
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY012002
    {
        get => sy012002;
        set
        {
            sy012002 = value;
            OnPropertyChanged("SY012002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY013002
    {
        get => sy013002;
        set
        {
            sy013002 = value;
            OnPropertyChanged("SY013002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY014002
    {
        get => sy014002;
        set
        {
            sy014002 = value;
            OnPropertyChanged("SY014002");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY015002
    {
        get => sy015002;
        set
        {
            sy015002 = value;
            OnPropertyChanged("SY015002");
        }
    }

    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY012003
    {
        get => sy012003;
        set
        {
            sy012003 = value;
            OnPropertyChanged("SY012003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY013003
    {
        get => sy013003;
        set
        {
            sy013003 = value;
            OnPropertyChanged("SY013003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY014003
    {
        get => sy014003;
        set
        {
            sy014003 = value;
            OnPropertyChanged("SY014003");
        }
    }
    
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? SY015003
    {
        get => sy015003;
        set
        {
            sy015003 = value;
            OnPropertyChanged("SY015003");
        }
    }

    /// <summary>
    /// SY011009 completes the 009 column for block 011 and, like the other short? columns, has no
    /// attribute.
    /// </summary>
    public short? SY011009
    {
        get => sy011009;
        set
        {
            sy011009 = value;
            OnPropertyChanged("SY011009");
        }
    }
    
    /// <summary>
    /// swImportato keeps a lowercase prefix in both the property name and the notification string,
    /// and the two must change together.
    /// </summary>
    public bool? swImportato
    {
        get => swimportato;
        set
        {
            swimportato = value;
            OnPropertyChanged("swImportato");
        }
    }
    
    /// <summary>
    /// Progressivo here is int?, so null is allowed. In Quadrosyesteri the property of the same
    /// name is a non-nullable int that the indexer rejects at 0.
    /// </summary>
    public int? Progressivo
    {
        get => progressivo;
        set
        {
            progressivo = value;
            OnPropertyChanged("Progressivo");
        }
    }
}
