/*
 * Builds a throwaway Lucene rule index with three documents, a merge, a replace and a reorder
 * rule. It then drives APIRule.AssignRule with comma-separated claim codes and checks both the
 * public ruleResult and the private reorderedCodes list. xUnit builds the RuleIndex fixture once
 * for the class and disposes it after the last test, so every test reads the same three rules.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using Lucene.Net.Analysis.Standard;
using Lucene.Net.Documents;
using Lucene.Net.Index;
using Lucene.Net.Store;
using Lucene.Net.Util;
using Xunit;

namespace com.icdauto06.Tests
{
	/// <summary>
	/// Writes a rule index with one rule of each form APIRule queries (merge, replace, reorder) where APIRule reads
	/// "c:\ICDdat\data\rules" on this file system, and removes it afterwards.
	/// </summary>
	public class RuleIndex : IDisposable
	{
		public const string Path = "/ICDdat/data/rules";

		public RuleIndex()
		{
			// The writer sits in the inner using, so it is disposed before the directory.
			// Disposing it commits the three documents, which APIRule's later reads need to see.
			using (var dir = FSDirectory.Open(Path))
			using (var writer = new IndexWriter(dir, new IndexWriterConfig(LuceneVersion.LUCENE_48, new StandardAnalyzer(LuceneVersion.LUCENE_30)) { OpenMode = OpenMode.CREATE }))
			{
				Add(writer, "a01 b02", "combine = z99");
				Add(writer, "e01 staywith f02", "change icd e01 to e99");
				Add(writer, "when_g01 comewith h02", "first dx: h02");
			}
		}

		private static void Add(IndexWriter writer, string condition, string execute)
		{
			// Only condition is analyzed and searchable; execute is stored as-is and can only be
			// read back from a matched hit.
			writer.AddDocument(new Document { new TextField("condition", condition, Field.Store.YES), new StoredField("execute", execute) });
		}

		public void Dispose()
		{
			// Recursive delete removes the whole index folder, so the next fixture starts from
			// nothing.
			System.IO.Directory.Delete(Path, true);
		}
	}

	public class APIRuleTests : IClassFixture<RuleIndex>
	{
		// The codes left after the three passes (APIRule keeps them in a private list; the screen shows only ruleResult).
		private static string Codes(APIRule api)
		{
			// If the field is renamed, GetField returns null and this line throws.
			var list = (java.util.ArrayList)typeof(APIRule).GetField("reorderedCodes", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(api);
			var codes = new List<string>();
			for (int i = 0; i < list.size(); i++)
			{
				codes.Add((string)list.get(i));
			}
			return string.Join(",", codes);
		}

		[Fact]
		public void MergeRuleCombinesTwoCodesIntoOne()
		{
			var api = new APIRule();
			api.AssignRule("A01,B02,C03");
			Assert.Equal(new[] { "a01 AND b02 NOT staywith combine = z99" }, api.ruleResult);
			// a01 and b02 are replaced by z99 and come first, and the unmatched c03 follows, all
			// lower-cased.
			Assert.Equal("z99,c03", Codes(api));
		}

		[Fact]
		public void ReplaceRuleChangesTheCodeItNames()
		{
			var api = new APIRule();
			api.AssignRule("E01,F02");
			Assert.Equal(new[] { "e01 AND staywith AND f02 change icd e01 to e99" }, api.ruleResult);
			Assert.Equal("e99,f02", Codes(api));
		}

		[Fact]
		public void ReorderRulePutsTheNamedCodeFirst()
		{
			var api = new APIRule();
			api.AssignRule("G01,H02");
			Assert.Equal(new[] { "when_g01 AND comewith AND h02 first dx: h02" }, api.ruleResult);
			Assert.Equal("h02,g01", Codes(api));
		}

		[Fact]
		public void ClaimNoRuleMatchesAfterOneThatMatchedGivesNoRuleResult()
		{
			// One APIRule serves every claim, as in frmCheckICDRule.
			var api = new APIRule();
			api.AssignRule("A01,B02");
			// The second claim must not inherit the first claim's merge: ruleResult resets and the
			// codes are just the new ones.
			api.AssignRule("X01,Y02");
			Assert.Equal(new[] { "NO Rule Result" }, api.ruleResult);
			Assert.Equal("x01,y02", Codes(api));
		}

		[Fact]
		public void CodesWithASpaceAfterTheCommaStillMeetTheirRule()
		{
			var api = new APIRule();
			api.AssignRule("G01, H02");
			Assert.Equal(new[] { "when_g01 AND comewith AND h02 first dx: h02" }, api.ruleResult);
			Assert.Equal("h02,g01", Codes(api));
		}

		[Fact]
		public void ARuleCheckLeavesNoPartOfTheIndexOpen()
		{
			var api = new APIRule();
			api.AssignRule("A01,B02,C03");
			// /proc/self/maps lists every file the process has mapped. Any line naming the rule
			// path means an index file is still mapped after AssignRule returns.
			Assert.DoesNotContain(System.IO.File.ReadAllLines("/proc/self/maps"), line => line.Contains(RuleIndex.Path));
		}
	}
}
