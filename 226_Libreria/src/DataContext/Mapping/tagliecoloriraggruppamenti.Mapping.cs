/*
 * Makes each grouping row a dependent of one tagliecoloritb entry through IdTaglieColoriTb,
 * mirroring the collection the tagliecoloritb configuration declares on its side.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tagliecoloriraggruppamenti : IEntityTypeConfiguration<Libreria.Model.tagliecoloriraggruppamenti>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tagliecoloriraggruppamenti> modelBuilder){
			modelBuilder.HasOne(z => z.tagliecoloritb).WithMany(z => z.tagliecoloriraggruppamenti).HasForeignKey(z => z.IdTaglieColoriTb);
        }
    }
}
