/*
 * Tests that a table definition read from XML yields typed columns, and that those columns parse,
 * check, convert and store values. Read builds a new TableDefinition from the Definition string on
 * each call, and each test inspects its columns.
 */
using System;
using BaseClasses.Data;
using Xunit;

namespace BaseClasses.Tests
{
    /// <summary>Reading a definition XML, and the columns' parsing and conversions.</summary>
    public class DataTests
    {
        /// <summary>
        /// The Column elements come out of ColumnNum order (1, 0, 2), so the first test can expect
        /// ColumnList sorted by ColumnNum. Code is the only column with a primary key flag and a UI
        /// name that differs from its name. Day has no length or required element.
        /// </summary>
        private const string Definition = "<XMLDefinition><ColumnDefinition>" +
            "<Column InternalName=\"1\" ColumnNum=\"1\"><columnName>Amount</columnName><columnUIName>Amount</columnUIName><columnType>Number</columnType><columnLengthSet>5.0</columnLengthSet><columnRequired>N</columnRequired></Column>" +
            "<Column InternalName=\"0\" ColumnNum=\"0\"><columnName>Code</columnName><columnUIName>The Code</columnUIName><columnType>String</columnType><columnLengthSet>10</columnLengthSet><columnPK>Y</columnPK><columnRequired>Y</columnRequired></Column>" +
            "<Column InternalName=\"2\" ColumnNum=\"2\"><columnName>Day</columnName><columnUIName>Day</columnUIName><columnType>Date</columnType></Column>" +
            "</ColumnDefinition><TableName>Things</TableName><ConnectionName>Db1</ConnectionName></XMLDefinition>";

        /// <summary>
        /// Each call builds a new definition, so no test sees columns another test used.
        /// </summary>
        private static TableDefinition Read()
        {
            var definition = new TableDefinition();
            new XmlTableDefinition(Definition).InitializeTableDefinition(definition);
            return definition;
        }

        [Fact]
        public void DefinitionListsColumnsInColumnNumOrderWithTheirTypes()
        {
            var td = Read();
            Assert.Equal("Things", td.TableName);
            // The connection name comes from a second XmlTableDefinition, not from the
            // TableDefinition.
            Assert.Equal("Db1", new XmlTableDefinition(Definition).GetConnectionName());
            Assert.IsType<StringColumn>(td.ColumnList[0]);
            Assert.IsType<NumberColumn>(td.ColumnList[1]);
            Assert.IsType<DateColumn>(td.ColumnList[2]);
            // The lower-case "the code" still finds the column, because GetByAnyName compares
            // Name, InternalName and UIName ignoring case.
            var code = td.ColumnList.GetByAnyName("the code");
            Assert.True(code.IsPrimaryKey && code.IsRequired);
            Assert.Equal(10, code.Length);
        }

        [Fact]
        public void ColumnsParseTheirTypeAndRejectOtherText()
        {
            var td = Read();
            Assert.Equal(2.5, td.ColumnList[1].Parse("2.5").ToDouble());
            // Blank text trims to empty, so Parse returns a null value before NumberColumn's
            // parsing runs.
            Assert.True(td.ColumnList[1].Parse("  ").IsNull);
            // double.Parse throws a FormatException, which IsValidText catches and turns into
            // false.
            Assert.False(td.ColumnList[1].IsValidText("ten"));
            // The text does not match the stored format exactly, so DateTime.Parse is tried. It
            // throws because neither 31 can be a month.
            Assert.False(td.ColumnList[2].IsValidText("31/31/2020"));
            // The stored format is matched by TryParseExact with the invariant culture, whatever
            // the current culture is.
            Assert.Equal(new DateTime(2020, 3, 1), td.ColumnList[2].FromDatabase("2020-03-01 00:00:00").ToDateTime());
            // This is a round trip. Convert sends a DateTime through ConvertValue, and ToDatabase
            // writes it back as the same stored-format text.
            Assert.Equal("2020-03-01 00:00:00", td.ColumnList[2].ToDatabase(td.ColumnList[2].Convert(new ColumnValue(new DateTime(2020, 3, 1)))));
            // "XX" is not in the pattern's list, so ParseText throws a FormatException and the
            // result is false.
            Assert.False(new UsaStateColumn().IsValidText("XX"));
            Assert.True(new UsaZipCodeColumn().IsValidText("12345-6789"));
        }
    }
}
