using System.Collections.ObjectModel;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

namespace Controlli.Tests;

/// <summary>
/// The tax-code rules of GestioneAnagrafica.Varie. The town list is the one the program loads
/// from the database; here it holds just the towns that the codes name.
/// </summary>
[Collection("ListaComuni")]
public class CodiceFiscaleTests
{
    public CodiceFiscaleTests()
    {
        RicercaComuneProvider.ListaProvince = new ObservableCollection<Province>
        {
            new Province { Id = 50, CodiceAuto = "PI", Descrizione = "PISA" },
            new Province { Id = 58, CodiceAuto = "RM", Descrizione = "ROMA" },
        };
        RicercaComuneProvider.ListaComuniNascita = new ObservableCollection<Comuni>
        {
            new Comuni { CodiceCatastale = "A562", Descrizione = "SAN GIULIANO TERME", IdProvincia = 50, Cap = 56017 },
            new Comuni { CodiceCatastale = "H501", Descrizione = "ROMA", IdProvincia = 58, Cap = 0 },
            new Comuni { CodiceCatastale = "M102", Descrizione = "COMUNE M102", IdProvincia = 0, Cap = 187 },
        };
    }

    [Fact]
    public void Formazione_builds_the_code_from_name_date_and_town()
    {
        var codice = Varie.CodiceFiscale.Formazione("Rossi", "Mario", "M", new DateTime(1985, 12, 10), "A562");

        Assert.Equal("RSSMRA85T10A562S", codice);
    }

    [Theory]
    [InlineData("Fo", "Gianfranco", "FOXGFR")]   // short surname padded with X; 1st, 3rd, 4th name consonant
    [InlineData("Bianchi", "Ida", "BNCDIA")]      // name with one consonant takes its vowels
    public void Formazione_takes_the_letters_by_the_rules(string cognome, string nome, string atteso)
    {
        var codice = Varie.CodiceFiscale.Formazione(cognome, nome, "M", new DateTime(1990, 1, 1), "H501");

        Assert.Equal(atteso, codice.Substring(0, 6));
    }

    [Fact]
    public void Formazione_adds_forty_to_the_day_for_women()
    {
        var codice = Varie.CodiceFiscale.Formazione("Rossi", "Maria", "F", new DateTime(1985, 12, 10), "A562");

        Assert.Equal("50", codice.Substring(9, 2));
        Assert.True(Varie.CodiceFiscale.Validita(codice));
    }

    [Theory]
    [InlineData("RSSMRA85T10A562S")]
    [InlineData("RSSMRA85T10A56NH")]       // a digit replaced by its letter (duplicate code)
    [InlineData("VRDGPP70E01MM02P")]       // the replaced digit equals the town's letter
    [InlineData("01234567897")]            // 11-digit numeric code
    public void Validita_accepts_valid_codes(string codice)
    {
        Assert.True(Varie.CodiceFiscale.Validita(codice));
    }

    [Theory]
    [InlineData("RSSMRA85T10A562X")]       // wrong check character
    [InlineData("RSSMRA85Z10A562S")]       // Z is no month
    [InlineData("RSSMRA85B30A562S")]       // 30 February
    [InlineData("RSSMRA85T35A562S")]       // day 35
    [InlineData("RSSMRA85T10B999S")]       // town not in the list
    [InlineData("RSSMR185T10A562S")]       // digit in the name letters
    [InlineData("01234567890")]            // wrong numeric check digit
    [InlineData("0123456789A")]            // letter in the numeric code
    [InlineData("RSSMRA85T10A562")]        // wrong length
    public void Validita_refuses_faulty_codes(string codice)
    {
        Assert.False(Varie.CodiceFiscale.Validita(codice));
    }

    [Fact]
    public void RicavaValori_decodes_date_sex_and_town()
    {
        Varie.CodiceFiscale.RicavaValori("RSSMRA85T50A562W", out DateTime data, out string sesso, out string comune, out string descrizione);

        Assert.Equal(new DateTime(1985, 12, 10), data);
        Assert.Equal("F", sesso);
        Assert.Equal("A562", comune);
        Assert.Equal("SAN GIULIANO TERME (PI)", descrizione);
    }

    [Fact]
    public void RicavaValori_decodes_the_replaced_digits_of_the_town_only()
    {
        Varie.CodiceFiscale.RicavaValori("VRDGPP70E01MM02P", out DateTime data, out string sesso, out string comune, out string descrizione);

        Assert.Equal("M102", comune);
        Assert.Equal("COMUNE M102", descrizione);
        Assert.Equal("M", sesso);
        Assert.Equal(new DateTime(1970, 5, 1), data);
    }

    [Fact]
    public void RicavaValori_fills_the_registry_record()
    {
        var anagrafica = new Anagrafica();

        Varie.CodiceFiscale.RicavaValori("BNCLRA90A41H501F", anagrafica);

        Assert.Equal(new DateTime(1990, 1, 1), anagrafica.DataNascita);
        Assert.Equal("F", anagrafica.Sesso);
        Assert.Equal("H501", anagrafica.LuogoNascita);
        Assert.Equal("ROMA (RM)", anagrafica.DescrizioneLuogoNascita);
    }

    [Fact]
    public void RicavaValori_reads_a_year_after_the_current_one_as_last_century()
    {
        var codice = Varie.CodiceFiscale.Formazione("Rossi", "Mario", "M", new DateTime(1999, 3, 3), "H501");

        Varie.CodiceFiscale.RicavaValori(codice, out DateTime data, out _, out _, out _);

        Assert.Equal(1999, data.Year);
    }

    [Theory]
    [InlineData("A562", "56017")]
    [InlineData("H501", "")]               // a postcode of 0 is none
    [InlineData("Z999", null)]             // unknown town
    public void CapComune_gives_the_town_postcode_in_five_digits(string comune, string atteso)
    {
        Assert.Equal(atteso, Varie.CapComune(comune));
    }
}

[CollectionDefinition("ListaComuni", DisableParallelization = true)]
public class ListaComuniCollection
{
}
