/*
 * Configures aziendeenti as the hub between a company and many child tables. It sets three
 * many-to-one links, to aziende, casseedili and casseediliconticorrenti, then eleven one-to-many
 * collections, then one decimal precision. Several of these relationships are also declared from
 * the child side in their own configuration classes. Both declarations describe a single
 * relationship, so they must name the same foreign key property. FondoSanitarioNazionaleImpiegati
 * gets precision 5 and scale 3, so it holds values up to 99.999.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// An insurance or pension body attached to a company, optionally tied to a cassa edile and one
    /// of bridator bank accounts.
    /// </summary>
    public class aziendeenti : IEntityTypeConfiguration<Libreria.Model.aziendeenti>
    {
        public void Configure(EntityTypeBuilder<Model.aziendeenti> modelBuilder)
        {//inverso
            //aziende->aziendeenti
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendeenti).HasForeignKey(z => z.IdAziende);
            //casseedili->aziendeenti
            modelBuilder.HasOne(z => z.casseedili).WithMany(z => z.aziendeenti).HasForeignKey(z => z.IdCasseEdili);
            //casseediliconticorrenti->aziendeenti
            modelBuilder.HasOne(z => z.casseediliconticorrenti).WithMany(z => z.aziendeenti).HasForeignKey(z => z.IdIbanCassaedile);

            // Key names differ across children: IdAziendeEnti, IdAziendeenti, IdEnte,
            // IdAziendaEnti and IdAziendaEnte. Each must match bridator property exactly in the model
            // class.
            modelBuilder.HasMany(z => z.aziendeappaltocommessa).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            // Same relationship as the HasOne in the aziendeattivitaenti configuration, which also
            // uses IdAziendeEnti.
            modelBuilder.HasMany(z => z.aziendeattivitaenti).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.uniemensdipendenti).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.uniemensazienda).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            // The aziendeentiintegrazioni configuration uses this same lowercase-e IdAziendeenti
            // for its side of the link, so the two must change together.
            modelBuilder.HasMany(z => z.aziendeentiintegrazioni).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeenti);
            modelBuilder.HasMany(z => z.autorizzazionicig).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.datiedililavoratore).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdEnte);
            modelBuilder.HasMany(z => z.uniemensenpals).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendaEnti);
            // The aziendeentireferenteunico configuration declares this relationship from its side
            // with the same IdAziendeEnti key.
            modelBuilder.HasMany(z => z.aziendeentireferenteunico).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.uniemenspaposizione).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.rapportilavoroanf).WithOne(z => z.aziendeenti).HasForeignKey(z => z.IdAziendaEnte);

            //decimal
            modelBuilder.Property(x => x.FondoSanitarioNazionaleImpiegati).HasPrecision(5, 3);

        }
    }
}
