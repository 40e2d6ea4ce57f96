/*
 * Maps uniemensvariazioni for Entity Framework Core, giving each change row one uniemensdipendenti
 * parent through IdUniemensdipendenti and a fixed decimal size for Contributo.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemensvariazioni : IEntityTypeConfiguration<Libreria.Model.uniemensvariazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensvariazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemensvariazioni)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            // Seven digits, two decimals: at most 99999.99.
            modelBuilder.Property(x => x.Contributo).HasPrecision(7, 2);
        }
    }
}
