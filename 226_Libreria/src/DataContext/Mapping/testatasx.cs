/*
 * Maps the summary record entity for EF Core; EF calls Configure while it builds the model, once
 * this configuration is applied to the model builder. The method first sets the two relationships,
 * naming the foreign-key property on the dependent side of each. It then gives every listed amount
 * column a precision of 9 and a scale of 2. Nothing here runs per query; it only shapes the model
 * and the schema generated from it.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext.Mapping;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the summary record: it belongs to one company, owns bridator detail lines, and stores bridator
    /// amount columns with a fixed scale.
    /// </summary>
    public class testatasx : IEntityTypeConfiguration<Libreria.Model.testatasx>
    {
        /// <summary>
        /// Every Property lambda must name an existing property of the entity, so renaming or
        /// removing an amount property stops compilation here until this method is updated as well.
        /// </summary>
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.testatasx> modelBuilder)
        {
            // Each summary row stores its company in IdAzienda, and the company's testatasx
            // collection lists the rows pointing to it; pairing both navigations makes EF treat
            // them as one relationship, not two.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.testatasx).HasForeignKey(z => z.IdAzienda);
            // Here the detail rows hold the key: each dettagliosx row keeps its parent's key in
            // IdTestata, and a summary's dettagliosx collection holds the rows whose IdTestata
            // matches it.
            modelBuilder.HasMany(z => z.dettagliosx).WithOne(z => z.testatasx).HasForeignKey(z => z.IdTestata);
            // Precision 9 with scale 2 allows 9 digits in all, 2 of them after the point, so the
            // largest magnitude is 9,999,999.99; 1234567.89 fits, while 12345678.90 needs 10
            // digits and does not.
            modelBuilder.Property(x => x.SX001001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX004007).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX005007).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX006007).HasPrecision(9, 2);
            // Groups can have gaps here; SX037004, for example, is set in the second list, so
            // check both lists before treating a column as unmapped.
            modelBuilder.Property(x => x.SX032001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX032002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX033001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX033002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX035001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX035002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX035003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX035004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX038001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX038002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX039001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX039002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX040001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX040002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX040003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX047001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX047002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX047003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX047004).HasPrecision(9, 2);
            // These lines follow no numeric order, so sorting them changes nothing. Order has no
            // effect on the model. A new amount column needs bridator own line, or the provider's
            // default precision applies.
            modelBuilder.Property(x => x.SX001006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001007).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001008).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX001009).HasPrecision(9, 2);
            // SX004001 belongs to the SX004 group in the first list; together the two lists cover
            // SX004001 to SX004007.
            modelBuilder.Property(x => x.SX004001).HasPrecision(9, 2);
            // The SX002 and SX003 groups are set only in this second list.
            modelBuilder.Property(x => x.SX002001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX002002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX003001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX003002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX003003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX003004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX003005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX037004).HasPrecision(9, 2);
            // This completes the SX047 group, whose first four members are set in the first list.
            modelBuilder.Property(x => x.SX047005).HasPrecision(9, 2);
            // The SX049 group, SX049001 to SX049007, appears only here, with the same 9,2 setting
            // as every other amount.
            modelBuilder.Property(x => x.SX049001).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049002).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049003).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049004).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049005).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049006).HasPrecision(9, 2);
            modelBuilder.Property(x => x.SX049007).HasPrecision(9, 2);
        }
    }
}
