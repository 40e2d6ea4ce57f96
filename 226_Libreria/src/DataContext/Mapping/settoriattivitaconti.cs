/*
 * Maps settoriattivitaconti as the child of one settoriattivita row. It also has two further
 * parent links, through IdStruttura and Conto, each with its own navigation pair.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class settoriattivitaconti : IEntityTypeConfiguration<Libreria.Model.settoriattivitaconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.settoriattivitaconti> modelBuilder)
        {
            // This is the inverse of the settoriattivitaconti collection configured on
            // settoriattivita, and it uses the same IdSettore key.
            modelBuilder.HasOne(z => z.settoriattivita)
                    .WithMany(z => z.settoriattivitaconti)
                    .HasForeignKey(z => z.IdSettore);

            // A navigation can belong to only one relationship, so the IdStruttura link and the
            // Conto link each need their own navigation and inverse collection.
            modelBuilder.HasOne(z => z.pianoconti_IdStruttura)
                    .WithMany(z => z.settoriattivitaconti_IdStruttura)
                    .HasForeignKey(z => z.IdStruttura);

            modelBuilder.HasOne(z => z.pianoconti_Conto)
                    .WithMany(z => z.settoriattivitaconti_Conto)
                    .HasForeignKey(z => z.Conto);
        }
    }
}
