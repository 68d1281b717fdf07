' Generates a CREATE TABLE script for every user table in the connected SQL Server database. Table
' names are read from sysobjects first. Each テーブル定義 then loads its column list through the same
' ado object by querying syscolumns. Finally each table renders its own statement, and these are
' concatenated after a version header. The script is returned and, when a file name is given, also
' appended to that file in Shift-JIS.
Imports FCLib

Public Module mMaintenance

	Public Function DB定義出力(Optional ファイル名 As String = "") As String

		Dim テーブルリスト As New List(Of テーブル定義)
		Dim bRet As Boolean
		Using ado As cAdo = fc.AdoObj_Seq
			Try
				ado.GetRs("SELECT name FROM sysobjects WHERE xtype In('U') order by name")

				' All names are collected before any column query runs, because each Load_テーブル定義
				' call issues a new GetRs on the same ado object.
				Do While ado.EOF = False
					Dim テーブル名 As String = ado.GetString("name")
					テーブルリスト.Add(New テーブル定義(テーブル名, Nothing))
					ado.MoveNext()
				Loop

				For Each row As テーブル定義 In テーブルリスト
					row.Load_テーブル定義(ado)
				Next

				bRet = True
			Catch ex As Exception
				fc.aシステム関係._アウトプット("【DB定義出力エラー】" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
				Throw ex
			End Try
		End Using

		Dim sOutBuff As String = ""
		sOutBuff &= "$ Ver 5.0.000 $" & "FcWebAccess Ver" & My.Application.Info.Version.ToString & vbCrLf

		Try
			For Each テーブル定義 As テーブル定義 In テーブルリスト
				sOutBuff &= テーブル定義.Output_テーブル定義
			Next
		Catch ex As Exception
			fc.aシステム関係._アウトプット("【DB定義出力エラー】" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
			Throw ex
		End Try
		' With no file name the script is only returned. With a file name it is appended to any
		' existing file rather than replacing it.
		If ファイル名 = "" Then

		Else
			Using sw As New System.IO.StreamWriter(ファイル名, True, System.Text.Encoding.GetEncoding("Shift-JIS"))
				sw.Write(sOutBuff)
			End Using
		End If


		Return sOutBuff

	End Function


	''' <summary>
	''' Returns one row per column. NotNull is '1' for non-nullable columns, and PK is '1' for
	''' columns in index id 1 of the table. The WHERE clause naming the table is appended per call.
	''' </summary>
	Private Const 定義取得用のSQL As String = "select  Col.name as 'レコード名' " _
												  & ",(Select top 1 name From systypes Where systypes.xtype = Col.xtype) as '型' " _
												  & ",Col.length as '桁数' " _
												  & ",case  Col.isnullable " _
												  & " when 0 then '1' " _
												  & " else '0' " _
												  & " end 'NotNull' " _
												  & ",isnull((select case colid when 0 then '0' else '1' end " _
												  & " from sysindexkeys as keys" _
												  & " where col.id = keys.id " _
												  & " and col.colid = keys.colid" _
												  & " and keys.indid = 1),' ') as 'PK'" _
												  & "From syscolumns as col inner join sysobjects as obj" _
												  & " on col.id = obj.id "


	Private Class テーブル定義

		Public テーブル名 As String = ""
		Public レコード As New List(Of レコード定義)
		Public Overrides Function ToString() As String
			Return テーブル名
		End Function
		Public Sub New(テーブル名 As String, Optional ByRef adoObj As cAdo = Nothing)

			Me.テーブル名 = テーブル名

			If adoObj Is Nothing Then Exit Sub

			Load_テーブル定義(adoObj)

		End Sub

		Public Sub Load_テーブル定義(ByRef adoObj As cAdo)

			' Single quotes in the table name are doubled so the literal stays intact, e.g. a'b
			' becomes 'a''b'.
			Dim sWhere As String = String.Format(" Where obj.name = '{0}'", Replace(テーブル名, "'", "''"))
			adoObj.GetRs(定義取得用のSQL & sWhere)
			Do While adoObj.EOF = False

				Dim レコード定義 As New レコード定義

				With レコード定義

					.レコード名 = adoObj.GetString("レコード名")

					Dim 型名 As String = adoObj.GetString("型").ToLower

					' Only six type names are mapped. Any other leaves 型 at its zero value,
					' DB型.varchar, with 桁数 unset.
					If 型名 = "varchar" Then

						.型 = DB型.varchar
						Dim 長さ As Integer = adoObj.GetInt("桁数")
						' A stored length of -1 marks a max column, so varchar(max) yields 桁数
						' "max" while varchar(50) yields "50".
						If 長さ = -1 Then .桁数 = "max" Else .桁数 = 長さ.ToString

					ElseIf 型名 = "int" Then

						.型 = DB型.int

					ElseIf 型名 = "datetime" Then

						.型 = DB型.datetime

					ElseIf 型名 = "uniqueidentifier" Then

						.型 = DB型.uniqueidentifier

					ElseIf 型名 = "bit" Then

						.型 = DB型.bit

					ElseIf 型名 = "varbinary" Then

						.型 = DB型.varbinary
						Dim 長さ As Integer = adoObj.GetInt("桁数")
						If 長さ = -1 Then .桁数 = "max" Else .桁数 = 長さ.ToString

					End If

					.NotNull制約 = adoObj.GetInt("NotNull") = 1
					.PK = adoObj.GetInt("PK") = 1

				End With

				adoObj.MoveNext()

				レコード.Add(レコード定義)

			Loop


		End Sub

		Public Function Output_テーブル定義() As String

			Dim sOut As String = ""

			sOut &= String.Format("CREATE TABLE [dbo].[{0}] (", テーブル名) & vbCrLf

			With Me
				For i As Integer = 0 To .レコード.Count - 1

					Dim 列 As レコード定義 = .レコード(i)

					Select Case 列.型
						Case DB型.varchar
							' varchar columns always get COLLATE Japanese_CI_AS, whatever
							' collation the source column has.
							sOut &= String.Format("    [{0}] [varchar] ({1}) COLLATE Japanese_CI_AS", 列.レコード名, 列.桁数)
						Case DB型.int
							sOut &= String.Format("    [{0}] [int]", 列.レコード名)
						Case DB型.datetime
							sOut &= String.Format("    [{0}] [datetime]", 列.レコード名)
						Case DB型.uniqueidentifier
							sOut &= String.Format("    [{0}] [uniqueidentifier] Default(NewID())", 列.レコード名)
						Case DB型.bit
							sOut &= String.Format("    [{0}] [bit]", 列.レコード名)
						Case DB型.varbinary
							sOut &= String.Format("    [{0}] [varbinary] ({1})", 列.レコード名, 列.桁数)
					End Select

					If 列.NotNull制約 Then sOut &= " NOT NULL" Else sOut &= " NULL"

					Dim sPkey As String
					If 列.PK Then sPkey = ""

					' Every column line except the last ends with " ,", so the closing parenthesis
					' follows the last column without a trailing comma.
					If i = .レコード.Count - 1 Then
						sOut &= vbCrLf
					Else
						sOut &= " ," & vbCrLf
					End If

				Next

				' Each table ends with GO so the concatenated script runs as separate batches.
				sOut &= ") ON [PRIMARY]" & vbCrLf
				sOut &= "GO" & vbCrLf
			End With

			Return sOut
		End Function

		Public Class レコード定義
			Public 型 As DB型
			Public レコード名 As String
			Public 桁数 As String
			Public NotNull制約 As Boolean = False
			Public PK As Boolean = False
			Public Overrides Function ToString() As String
				Return レコード名 & " " & 型.ToString & " " & 桁数 & " " & If(NotNull制約 = True, "NotNull", "") & " " & If(PK = True, "PK", "")
			End Function
		End Class

		Public Enum DB型 As Integer
			varchar = 0
			int = 1
			datetime = 2
			uniqueidentifier = 3
			bit = 4
			varbinary = 5
		End Enum


	End Class



End Module
