/*
 * A scrollable result set that re-reads rows from the database when the cursor lands outside the
 * window of rows it last fetched. beginLastFetchedIndex and endLastFetchedIndex bound that window.
 * The constructor seeds it from the wrapped result set, refreshRow moves it to the rows just
 * refreshed, and removeRowInCache shrinks or clears it. Each cursor move runs the base move and,
 * only on success, calls handle_refetch. Locks are taken on the connection first and then on this
 * object.
 */
namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	using global::java.sql;

	internal sealed class SensitiveScrollableResultSet : ScrollableResultSet
	{
		internal int beginLastFetchedIndex;

		internal int endLastFetchedIndex;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		internal SensitiveScrollableResultSet(ScrollRsetStatement scrollRsetStatement, OracleResultSetImpl resultSet, int type, int concurrency)
			: base(scrollRsetStatement, resultSet, type, concurrency)
		{
			// With 5 valid rows the window starts as 1..5; with none it is 0..0.
			int num = resultSet.getValidRows();
			if (num > 0)
			{
				beginLastFetchedIndex = 1;
				endLastFetchedIndex = num;
			}
			else
			{
				beginLastFetchedIndex = 0;
				endLastFetchedIndex = 0;
			}
		}

		private bool handle_refetch()
		{
			lock (base.connection)
			{
				lock (this)
				{
					// The bounds are accepted in either order. With window 1..10, row 7 returns
					// false without a refresh, while row 11 triggers refreshRow.
					if ((this.currentRow >= this.beginLastFetchedIndex && this.currentRow <= this.endLastFetchedIndex) || (this.currentRow >= this.endLastFetchedIndex && this.currentRow <= this.beginLastFetchedIndex))
					{
						return false;
					}
					this.refreshRow();
					return true;
				}
			}
		}

		public override void refreshRow()
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (!this.isValidRow(this.currentRow))
					{
						DatabaseError.throwSqlException(11);
					}
					int fetchDirection = this.getFetchDirection();
					int num = 0;
					try
					{
						// The returned count of refreshed rows becomes the new window. For
						// example, currentRow 11 with 10 rows gives 11..20.
						num = this.refreshRowsInCache(this.currentRow, this.getFetchSize(), fetchDirection);
					}
					catch (SQLException ex)
					{
						DatabaseError.throwSqlException(ex, 90, "Unsupported syntax for refreshRow()");
					}
					// If nothing was refreshed, the old window is kept.
					if (num != 0)
					{
						this.beginLastFetchedIndex = this.currentRow;
						this.endLastFetchedIndex = this.currentRow + num - 1;
					}
				}
			}
		}

		public override bool next()
		{
			lock (base.connection)
			{
				lock (this)
				{
					// Refetching happens only after a successful move, so a failed move never
					// touches the database.
					if (base.next())
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		public override bool first()
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (base.first())
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		public override bool last()
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (base.last())
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		public override bool absolute(int row)
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (base.absolute(row))
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		public override bool relative(int row)
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (base.relative(row))
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		public override bool previous()
		{
			lock (base.connection)
			{
				lock (this)
				{
					if (base.previous())
					{
						this.handle_refetch();
						return true;
					}
					return false;
				}
			}
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		internal override int removeRowInCache(int rowIndex)
		{
			int num = base.removeRowInCache(rowIndex);
			if (num != 0)
			{
				// Deleting inside a multi-row window shortens it by one, so 11..20 becomes 11..19.
				// Otherwise the window is cleared to 0..0, which makes the next move onto a
				// nonzero row refresh.
				if (rowIndex >= this.beginLastFetchedIndex && rowIndex <= this.endLastFetchedIndex && this.beginLastFetchedIndex != this.endLastFetchedIndex)
				{
					this.endLastFetchedIndex--;
				}
				else
				{
					this.endLastFetchedIndex = 0;
					this.beginLastFetchedIndex = 0;
				}
			}
			return num;
		}
	}
}
