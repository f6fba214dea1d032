/*
 * Tests for the shared nullable value types, the string helpers and the CSV serializer. Each test
 * builds values, runs them through the library and asserts the result, and the tests share no
 * state.
 */
using System;
using System.IO;
using System.Collections;
using IxlaZo.Common;
using IxlaZo.Serialization;
using Xunit;

namespace IxlaZo.Tests
{
	public class CommonTests
	{
		[Fact]
		public void NullableLongIsMadeByNameAndParses()
		{
			IRazorNullable made = CommonTypes.GetRazorNullableTypeByName(CommonTypes.NULLABLE_LONG);
			Assert.IsType<NullableLong>(made);
			// 9000000000 is above Int32.MaxValue (2147483647), so this equality shows the parsed
			// value kept its full 64-bit size.
			Assert.Equal(new NullableLong(9000000000L), made.ParseValue("9000000000"));
			// An empty string parses to null instead of throwing, while trailing letters such as
			// "12x" do throw.
			Assert.Null(NullableLong.Parse(""));
			Assert.Throws<FormatException>(() => NullableLong.Parse("12x"));
		}

		[Fact]
		public void NullablesCompareWithNullsFirstAndOnlyWithTheirOwnType()
		{
			Assert.True(new NullableInt32(3).CompareTo(new NullableInt32(5)) < 0);
			// A null is expected to sort before any value, which gives -1.
			Assert.Equal(-1, CommonTypes.CompareRazorNullables(null, new NullableDate(DateTime.Today)));
			// Equal numbers held in two different nullable types neither compare nor count as
			// equal.
			Assert.Throws<ArgumentException>(() => new NullableInt(5).CompareTo(new NullableInt32(5)));
			Assert.NotEqual((object)new NullableInt(5), new NullableInt32(5));
		}

		[Fact]
		public void StringHelpersTurnEmptyIntoNull()
		{
			// The empty piece between the two separators comes back as null, not as an empty
			// string.
			Assert.Equal(new string[] { "a", null, "b" }, StringHelper.Split("a__b", "_".ToCharArray()));
			Assert.Null(StringHelper.Split(null, "_".ToCharArray()));
			Assert.Null(StringHelper2.ToNullableOfInt64(null));
			Assert.Equal(12L, StringHelper2.ToNullableOfInt64("12"));
			Assert.Throws<FormatException>(() => StringHelper2.ToNullableOfInt32(""));
		}

		public class Row
		{
			public string Name;
			public int? Age;
			public NullableInt32 Count { get { return count; } set { count = value; } }
			private NullableInt32 count;
		}

		[Fact]
		public void CsvSerializerRoundTripsQuotesCommasAndNullText()
		{
			// The first name holds both a quote and a comma. The second row leaves Name and Age
			// unset, so the round trip must keep a null string and a null int? as null.
			Row[] rows = { new Row { Name = "say \"hi\", you", Count = new NullableInt32(7), Age = 3 }, new Row { Count = new NullableInt32(-1) } };
			CsvSerializer serializer = new CsvSerializer(typeof(Row[]));
			StringWriter writer = new StringWriter();
			serializer.Serialize(writer, rows);

			Row[] read = (Row[])serializer.Deserialize(new StringReader(writer.ToString()));
			Assert.Equal(2, read.Length);
			Assert.Equal(rows[0].Name, read[0].Name);
			Assert.Equal(rows[0].Count, read[0].Count);
			Assert.Null(read[1].Name);
			// -1 must come back as a value and not be read as null.
			Assert.Equal(-1, read[1].Count.Value);
			Assert.Equal(3, read[0].Age);
			Assert.Null(read[1].Age);
		}
	}
}
