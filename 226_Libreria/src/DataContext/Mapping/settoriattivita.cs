/*
 * Configures settoriattivita with three links to parent accounts, each with its own navigation
 * pair. It also owns four child collections: clifor, settoriattivitaconti, raccorditassonomia and
 * raccordoredditi. Each child type declares its own key property.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class settoriattivita : IEntityTypeConfiguration<Libreria.Model.settoriattivita>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.settoriattivita> modelBuilder)
        {
            // Three foreign keys point at pianoconti, so each needs bridator own named navigation pair;
            // otherwise EF cannot tell the relationships apart.
            modelBuilder.HasOne(z => z.pianoconti_ContoCliente)
                    .WithMany(z => z.settoriattivita_ContoCliente)
                    .HasForeignKey(z => z.ContoCliente);

            // ContoFornitore, like ContoCliente and ContoSocio, is a separate key column with no
            // Id prefix. HasForeignKey must name it, because convention would not find it.
            modelBuilder.HasOne(z => z.pianoconti_ContoFornitore)
                    .WithMany(z => z.settoriattivita_ContoFornitore)
                    .HasForeignKey(z => z.ContoFornitore);

            modelBuilder.HasOne(z => z.pianoconti_ContoSocio)
                    .WithMany(z => z.settoriattivita_ContoSocio)
                    .HasForeignKey(z => z.ContoSocio);

            // The child key names differ by table: clifor, raccorditassonomia and raccordoredditi
            // use IdSettoreAttivita, while settoriattivitaconti uses IdSettore. Each HasForeignKey
            // must match the property on that child.
            modelBuilder.HasMany(z => z.clifor)
                    .WithOne(z => z.settoriattivita)
                    .HasForeignKey(z => z.IdSettoreAttivita);

            // This link is also configured from the settoriattivitaconti side with IdSettore. Both
            // must stay identical.
            modelBuilder.HasMany(z => z.settoriattivitaconti)
                    .WithOne(z => z.settoriattivita)
                    .HasForeignKey(z => z.IdSettore);

            modelBuilder.HasMany(z => z.raccorditassonomia)
                    .WithOne(z => z.settoriattivita)
                    .HasForeignKey(z => z.IdSettoreAttivita);

            modelBuilder.HasMany(z => z.raccordoredditi)
                    .WithOne(z => z.settoriattivita)
                    .HasForeignKey(z => z.IdSettoreAttivita);

        }
    }
}
