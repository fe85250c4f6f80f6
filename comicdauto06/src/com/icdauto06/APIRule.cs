/*
 * Rewrites a comma-separated list of codes using rules stored in a Lucene index on disk, and logs
 * each rule it matches. AssignRule normalizes and splits the input, then runs three passes in a
 * fixed order, each taking the previous pass's list: combineCode merges pairs, changeCode replaces
 * one code of a pair, and changePos moves a code ahead of another. Each pass queries every pair
 * i<j against the index's condition field. On a hit, a helper re-runs the query, parses the top
 * document's execute field and edits the shared list in place. The query and action of every
 * matched rule are appended to rules, which AssignRule copies into ruleResult.
 */
using java.io;
using java.util;
using org.apache.lucene.analysis;
using org.apache.lucene.analysis.standard;
using org.apache.lucene.document;
using org.apache.lucene.queryParser;
using org.apache.lucene.search;
using org.apache.lucene.store;
using org.apache.lucene.util;
 
namespace com.icdauto06
{
	public class APIRule : java.lang.Object
	{
		/// <summary>
		/// Resets the rule log; AssignRule calls it first so that ruleResult reflects only the
		/// current input.
		/// </summary>
		private void clearRules()
		{
			this.rules.clear();
			this.marker = "Clear";
		}
 
		/// <summary>
		/// Scans every pair (i, j) with j after i; with three codes the pairs are (0,1), (0,2),
		/// (1,2). The query needs both codes and excludes documents containing staywith, which
		/// changeCode searches for instead. On a hit, mergeCode edits inputlist in place.
		/// </summary>
		private ArrayList combineCode(ArrayList list)
		{
			this.inputlist = list;
			list.toArray();
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			java.lang.System.@out.println("combineCode Step");
			// The outer loop ends one before the last entry because j always starts after i, so a
			// one-code list runs no query.
			for (int i = 0; i < list.size() - 1; i++)
			{
				string firstCode = (string)this.inputlist.get(i);
				java.lang.System.@out.println("combineCode For loop_1");
				for (int j = i + 1; j <= list.size() - 1; j++)
				{
					java.lang.System.@out.println("combineCode For loop_2");
					// Skips pairs whose first code is blank, such as a slot that an earlier merge
					// emptied.
					if (!java.lang.String.instancehelper_isEmpty(java.lang.String.instancehelper_trim(java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(i)))))
					{
						// Example: codes a1 and b2 give "a1 AND b2 NOT staywith".
						string queryText = java.lang.String.instancehelper_toLowerCase(firstCode) + " AND " + java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(j)) + " NOT staywith";
						Query query = queryParser.parse(queryText);
						// Only the hit count is used here; mergeCode fetches the top document
						// again itself.
						TopDocs topDocs = indexSearcher.search(query, 10);
						if (topDocs.totalHits > 0)
						{
							java.lang.System.@out.println("combindCode Hits =" + topDocs.totalHits + " " + topDocs.scoreDocs[0].score + "Term " + queryText);
							this.listICD = this.mergeCode(this.inputlist, queryText, i, j);
						}
						else
						{
							this.marker = "nohits";
						}
					}
				}
			}
			this.closeLucene(indexSearcher);
			// An empty listICD means no helper has ever assigned it, so the input list is returned
			// unchanged.
			if (this.listICD.isEmpty())
			{
				this.listICD = this.inputlist;
			}
			else
			{
				// Otherwise the slots blanked by merges are dropped, so the next pass sees a
				// compact list.
				ArrayList nonEmptyCodes = new ArrayList();
				for (int k = 0; k < list.size(); k++)
				{
					if (!java.lang.String.instancehelper_equals((string)this.listICD.get(k), ""))
					{
						nonEmptyCodes.add(this.listICD.get(k));
					}
				}
				this.listICD = nonEmptyCodes;
			}
			return this.listICD;
		}
 
		/// <summary>
		/// Runs the same pairwise scan as combineCode, but the query requires staywith alongside
		/// both codes. On a hit, changeTo replaces one code of the pair and leaves both slots
		/// filled.
		/// </summary>
		private ArrayList changeCode(ArrayList list)
		{
			this.inputlist = list;
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			for (int i = 0; i < list.size() - 1; i++)
			{
				string firstCode = (string)this.inputlist.get(i);
				for (int j = i + 1; j <= list.size() - 1; j++)
				{
					if (!java.lang.String.instancehelper_isEmpty(java.lang.String.instancehelper_trim(java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(i)))))
					{
						// Example: a1 and b2 give "a1 AND staywith AND b2".
						string queryText = java.lang.String.instancehelper_toLowerCase(firstCode) + " AND staywith AND " + java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(j));
						java.lang.System.@out.println("changeCode : " + queryText);
						Query query = queryParser.parse(queryText);
						TopDocs topDocs = indexSearcher.search(query, 10);
						if (topDocs.totalHits > 0)
						{
							java.lang.System.@out.println("changeCode Hits =" + topDocs.totalHits + " " + topDocs.scoreDocs[0].score + "Term " + queryText);
							this.listICD = this.changeTo(this.inputlist, queryText, i, j);
						}
						else
						{
							this.marker = "nohits";
						}
					}
				}
			}
			this.closeLucene(indexSearcher);
			if (this.listICD.isEmpty())
			{
				this.listICD = this.inputlist;
			}
			else
			{
				ArrayList nonEmptyCodes = new ArrayList();
				for (int k = 0; k < list.size(); k++)
				{
					if (!java.lang.String.instancehelper_equals((string)this.listICD.get(k), ""))
					{
						nonEmptyCodes.add(this.listICD.get(k));
					}
				}
				this.listICD = nonEmptyCodes;
			}
			return this.listICD;
		}

		/// <summary>
		/// Runs the same scan again, but the first code gets a when_ prefix and the query requires
		/// comewith. On a hit, setPos may swap the pair so that the rule's chosen code comes first.
		/// </summary>
		private ArrayList changePos(ArrayList list)
		{
			this.inputlist = list;
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			for (int i = 0; i < list.size() - 1; i++)
			{
				string firstCode = (string)this.inputlist.get(i);
				for (int j = i + 1; j <= list.size() - 1; j++)
				{
					if (!java.lang.String.instancehelper_isEmpty(java.lang.String.instancehelper_trim(java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(i)))))
					{
						// Example: a1 and b2 give "when_a1 AND comewith AND b2".
						string queryText = "when_" + java.lang.String.instancehelper_toLowerCase(firstCode) + " AND comewith AND " + java.lang.String.instancehelper_toLowerCase((string)this.inputlist.get(j));
						Query query = queryParser.parse(queryText);
						TopDocs topDocs = indexSearcher.search(query, 10);
						if (topDocs.totalHits > 0)
						{
							java.lang.System.@out.println("Hits =" + topDocs.totalHits + " " + topDocs.scoreDocs[0].score + "Term " + queryText);
							this.listICD = this.setPos(this.inputlist, queryText, i, j);
						}
						else
						{
							this.marker = "nohits";
						}
					}
				}
			}
			this.closeLucene(indexSearcher);
			if (this.listICD.isEmpty())
			{
				this.listICD = this.inputlist;
			}
			else
			{
				ArrayList nonEmptyCodes = new ArrayList();
				for (int k = 0; k < list.size(); k++)
				{
					if (!java.lang.String.instancehelper_equals((string)this.listICD.get(k), ""))
					{
						nonEmptyCodes.add(this.listICD.get(k));
					}
				}
				this.listICD = nonEmptyCodes;
			}
			return this.listICD;
		}

		/// <summary>
		/// Opens a new searcher over the rules index at a fixed path on every call. Each caller
		/// passes it to closeLucene when done.
		/// </summary>
		private IndexSearcher getLucene()
		{
			string pathname = "c:\\ICDdat\\data\\rules";
			FSDirectory directory = FSDirectory.open(new File(pathname));
			IndexSearcher indexSearcher = new IndexSearcher(directory);
			new PhraseQuery();
			return indexSearcher;
		}

		private void closeLucene(IndexSearcher indexSearcher)
		{
			// The directory is fetched from the reader before the searcher closes, then closed as
			// well, which releases the handle that getLucene opened.
			Directory directory = indexSearcher.getIndexReader().directory();
			indexSearcher.close();
			directory.close();
		}
 
		/// <summary>
		/// Reads the top document's execute text and takes as the new code everything from ten
		/// characters past the start of "combine". A non-empty result goes into position1 and
		/// blanks position2, which combineCode later drops.
		/// </summary>
		private ArrayList mergeCode(ArrayList list, string input, int position1, int position2)
		{
			// list is the caller's list itself, not a copy, so changes show up at once to later
			// pairs in the same pass.
			this.marker = "MergeCode";
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			Query query = queryParser.parse(input);
			TopDocs topDocs = indexSearcher.search(query, 10);
			string newCode = "";
			if (topDocs.totalHits > 0)
			{
				Document document = indexSearcher.doc(topDocs.scoreDocs[0].doc);
				java.lang.System.@out.println("1: " + topDocs.scoreDocs[0].score + " " + 
					document.get("condition") + " " + document.get("execute"));
				this.action = document.get("execute");
				int combineAt = java.lang.String.instancehelper_indexOf(this.action, "combine");
				newCode = java.lang.String.instancehelper_substring(this.action, combineAt + 10);
			}
			this.closeLucene(indexSearcher);
			if (!java.lang.String.instancehelper_isEmpty(newCode))
			{
				list.set(position1, newCode);
				list.set(position2, "");
			}
			// The logged rule is the query text, a space, then the action.
			this.rule = java.lang.String.instancehelper_concat(java.lang.String.instancehelper_concat(input, " "), this.action);
			this.addRules(this.rule);
			return list;
		}
 
		private void addRules(string newRule)
		{
			this.rules.add(newRule);
		}

		/// <summary>
		/// Splits the execute text into an old code, which runs from index 11 up to the next space,
		/// and a new code, which starts three characters after the first "to". Only a slot of the
		/// pair equal to the old code is replaced, with position1 checked first, so a rule naming
		/// neither code leaves the list as it was.
		/// </summary>
		private ArrayList changeTo(ArrayList list, string input, int position1, int position2)
		{
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			Query query = queryParser.parse(input);
			TopDocs topDocs = indexSearcher.search(query, 10);
			string oldCode = "";
			string newCode = "";
			if (topDocs.totalHits > 0)
			{
				Document document = indexSearcher.doc(topDocs.scoreDocs[0].doc);
				java.lang.System.@out.println("1: " + topDocs.scoreDocs[0].score + " " + 
					document.get("condition") + " " + document.get("execute"));
				this.action = document.get("execute");
				java.lang.String.instancehelper_indexOf(this.action, "change");
				int toAt = java.lang.String.instancehelper_indexOf(this.action, "to");
				string afterPrefix = java.lang.String.instancehelper_substring(this.action, 11);
				int spaceAt = java.lang.String.instancehelper_indexOf(afterPrefix, " ");
				oldCode = java.lang.String.instancehelper_substring(afterPrefix, 0, spaceAt);
				newCode = java.lang.String.instancehelper_substring(this.action, toAt + 3);
				this.marker = "stop";
			}
			this.marker = "here";
			this.closeLucene(indexSearcher);
			if (!java.lang.String.instancehelper_isEmpty(newCode))
			{
				if (java.lang.String.instancehelper_equals((string)list.get(position1), oldCode))
				{
					list.set(position1, newCode);
				}
				else if (java.lang.String.instancehelper_equals((string)list.get(position2), oldCode))
				{
					list.set(position2, newCode);
				}
			}
			this.rule = java.lang.String.instancehelper_concat(java.lang.String.instancehelper_concat(input, " "), this.action);
			this.addRules(this.rule);
			return list;
		}
 
		/// <summary>
		/// Takes the code to put first from the trimmed execute text, starting ten characters past
		/// the start of "first". The pair is swapped only when that code is at position2 and not at
		/// position1: [b2, a1] with first code a1 becomes [a1, b2], while [a1, b2] stays as it is.
		/// </summary>
		private ArrayList setPos(ArrayList list, string input, int position1, int position2)
		{
			IndexSearcher indexSearcher = this.getLucene();
			Version version = Version.LUCENE_30;
    		Analyzer analyzer;
    		analyzer = new StandardAnalyzer(Version.LUCENE_30);
    		QueryParser queryParser = new QueryParser(version,
			"condition", analyzer);
			Query query = queryParser.parse(input);
			TopDocs topDocs = indexSearcher.search(query, 10);
			string firstCode = "";
			if (topDocs.totalHits > 0)
			{
				Document document = indexSearcher.doc(topDocs.scoreDocs[0].doc);
				java.lang.System.@out.println("1: " + topDocs.scoreDocs[0].score + " " + 
					document.get("condition") + " " + document.get("execute"));
				this.action = java.lang.String.instancehelper_trim(document.get("execute"));
				int firstAt = java.lang.String.instancehelper_indexOf(this.action, "first");
				firstCode = java.lang.String.instancehelper_substring(this.action, firstAt + 10);
				this.marker = "stop";
			}
			this.closeLucene(indexSearcher);
			if (!java.lang.String.instancehelper_isEmpty(firstCode) 
				&& !java.lang.String.instancehelper_equals((string)list.get(position1), firstCode) 
				&& java.lang.String.instancehelper_equals((string)list.get(position2), firstCode))
			{
				// The code at position1 is saved before it is overwritten, so that it can move to
				// position2.
				object displacedCode = list.get(position1);
				list.set(position1, firstCode);
				list.set(position2, displacedCode);
			}
			this.marker = "here";
			this.rule = java.lang.String.instancehelper_concat(java.lang.String.instancehelper_concat(input, " "), this.action);
			this.addRules(this.rule);
			return list;
		}

		/// <summary>
		/// Every list starts empty, so AssignRule can clear them and the passes can test listICD
		/// for emptiness without checking for null.
		/// </summary>
		public APIRule()
		{
			this.listICD = new ArrayList();
			this.inputlist = new ArrayList();
			this.inputCodes = new ArrayList();
			this.mergedCodes = new ArrayList();
			this.replacedCodes = new ArrayList();
			this.reorderedCodes = new ArrayList();
			this.rules = new ArrayList();
		}
 
		private ArrayList getRules()
		{
			return this.rules;
		}

		/// <summary>
		/// Lowercases and splits the input, then runs the three passes in order. It leaves the
		/// matched rules in ruleResult, or a single "NO Rule Result" entry when no rule matched.
		/// </summary>
		public virtual void AssignRule(string sInput)
		{
			this.clearRules();
			this.mergedCodes.clear();
			this.replacedCodes.clear();
			this.reorderedCodes.clear();
			this.inputCodes.clear();
			string lowerInput = java.lang.String.instancehelper_toLowerCase(sInput);
			// Dots are removed so that codes match the dot-free index terms. Spaces around the
			// commas are removed so that codes compare equal to the codes in the rules.
			string[] codes = java.lang.String.instancehelper_split(java.lang.String.instancehelper_trim(lowerInput.Replace(".", "")), "\\s*,\\s*");
			// An input made only of commas splits into an empty array, because Java drops trailing
			// empty strings. In that case the whole lowercased, dot-free input becomes the single
			// code.
			if (codes.Length > 0)
			{
				this.inputCodes.addAll(Arrays.asList(codes));
			}
			else
			{
				this.inputCodes.add(java.lang.String.instancehelper_toLowerCase(sInput).Replace(".", ""));
			}
			this.mergedCodes = this.combineCode(this.inputCodes);
			this.replacedCodes = this.changeCode(this.mergedCodes);
			this.reorderedCodes = this.changePos(this.replacedCodes);
			// rules holds one entry per helper call across all three passes, in the order the
			// calls happened.
			if (this.rules.size() > 0)
			{
				this.ruleResult = new string[this.rules.size()];
				this.rules.toArray(this.ruleResult);
				return;
			}
			this.ruleResult = new string[1];
			this.ruleResult[0] = "NO Rule Result";
		}
 
		/// <summary>
		/// Holds the result of the latest helper call. AssignRule does not clear it, so its value
		/// carries over between passes and between calls.
		/// </summary>
		private ArrayList listICD;
 
		/// <summary>
		/// The list the current pass is scanning; the helpers edit this same list.
		/// </summary>
		private ArrayList inputlist;
 
		private ArrayList inputCodes;
 
		private ArrayList mergedCodes;

		private ArrayList replacedCodes;

		private ArrayList reorderedCodes;

		private ArrayList rules;

		/// <summary>
		/// Execute text of the most recent top hit, which the helper appends to the rule it logs.
		/// </summary>
		private string action;

		private string rule;

		private string marker;
 
		/// <summary>
		/// Output of AssignRule: the logged rules in the order they matched, or a single
		/// placeholder entry.
		/// </summary>
		public string[] ruleResult;
	}
}
