/*
 * Maps uniemenssettimane for Entity Framework Core, where a week row has two parents, one
 * uniemensdipendenti row and one uniemensmeseprec row, each with its own key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenssettimane : IEntityTypeConfiguration<Libreria.Model.uniemenssettimane>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenssettimane> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemenssettimane)
                .HasForeignKey(z => z.IdUniemensdipendenti);
            // Matches the HasMany in the uniemensmeseprec mapping, so the two must change
            // together.
            modelBuilder.HasOne(z => z.uniemensmeseprec)
                .WithMany(z => z.uniemenssettimane)
                .HasForeignKey(z => z.IdUniemensmeseprec);
        }
    }
}
