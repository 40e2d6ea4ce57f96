using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Add-on amounts attached to one body.
    /// </summary>
    public class aziendeentiintegrazioni : IEntityTypeConfiguration<Libreria.Model.aziendeentiintegrazioni>
    {
        public void Configure(EntityTypeBuilder<Model.aziendeentiintegrazioni> modelBuilder)
        {//inverso
            //aziendeenti->aziendeentiintegrazione
            modelBuilder.HasOne(z => z.aziendeenti).WithMany(z => z.aziendeentiintegrazioni).HasForeignKey(z => z.IdAziendeenti);

            //decimal
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
            // Imponibile gets one digit more than Valore and Importo. At 9, 2 bridator largest value is
            // 9,999,999.99, against 999,999.99 for the other two.
            modelBuilder.Property(x => x.Imponibile).HasPrecision(9, 2);
            modelBuilder.Property(x => x.Importo).HasPrecision(8, 2);

        }
    }
}
