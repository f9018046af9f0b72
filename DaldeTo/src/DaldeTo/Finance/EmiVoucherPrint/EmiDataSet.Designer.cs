namespace DaldeTo.DaldeTo.Finance.EmiVoucherPrint
{
	using System;
	using System.Runtime.CompilerServices;
	using Microsoft.VisualBasic.CompilerServices;
	using System.Data;

	public partial class EmiDataSet : global::System.Data.DataSet
	{
		public partial class G1Row : global::System.Data.DataRow
		{
			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string areaname
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.areanameColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'areaname' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.areanameColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string ph1
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.ph1Column]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'ph1' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.ph1Column] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string ph2
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.ph2Column]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'ph2' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.ph2Column] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string mobile
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.mobileColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'mobile' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.mobileColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string uniqueid
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.uniqueidColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'uniqueid' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.uniqueidColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string owork
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.oworkColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'owork' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.oworkColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string v_no
			{
				get
				{
					try
					{
						return Conversions.ToString(this[tableG1.v_noColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'v_no' in table 'G1' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					this[tableG1.v_noColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsidNull()
			{
				return IsNull(tableG1.idColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetidNull()
			{
				this[tableG1.idColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsanameNull()
			{
				return IsNull(tableG1.anameColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetanameNull()
			{
				this[tableG1.anameColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IssoNull()
			{
				return IsNull(tableG1.soColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetsoNull()
			{
				this[tableG1.soColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsfatherNull()
			{
				return IsNull(tableG1.fatherColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetfatherNull()
			{
				this[tableG1.fatherColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IshousenoNull()
			{
				return IsNull(tableG1.housenoColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SethousenoNull()
			{
				this[tableG1.housenoColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsaddressNull()
			{
				return IsNull(tableG1.addressColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetaddressNull()
			{
				this[tableG1.addressColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IscityNull()
			{
				return IsNull(tableG1.cityColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetcityNull()
			{
				this[tableG1.cityColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsstateNull()
			{
				return IsNull(tableG1.stateColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetstateNull()
			{
				this[tableG1.stateColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IssurveynoNull()
			{
				return IsNull(tableG1.surveynoColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetsurveynoNull()
			{
				this[tableG1.surveynoColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IstaluqNull()
			{
				return IsNull(tableG1.taluqColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SettaluqNull()
			{
				this[tableG1.taluqColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsdistrictNull()
			{
				return IsNull(tableG1.districtColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetdistrictNull()
			{
				this[tableG1.districtColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IszipcodeNull()
			{
				return IsNull(tableG1.zipcodeColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetzipcodeNull()
			{
				this[tableG1.zipcodeColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsareanameNull()
			{
				return IsNull(tableG1.areanameColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetareanameNull()
			{
				this[tableG1.areanameColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool Isph1Null()
			{
				return IsNull(tableG1.ph1Column);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void Setph1Null()
			{
				this[tableG1.ph1Column] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool Isph2Null()
			{
				return IsNull(tableG1.ph2Column);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void Setph2Null()
			{
				this[tableG1.ph2Column] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsmobileNull()
			{
				return IsNull(tableG1.mobileColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetmobileNull()
			{
				this[tableG1.mobileColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsuniqueidNull()
			{
				return IsNull(tableG1.uniqueidColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetuniqueidNull()
			{
				this[tableG1.uniqueidColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsoworkNull()
			{
				return IsNull(tableG1.oworkColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetoworkNull()
			{
				this[tableG1.oworkColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool Isv_noNull()
			{
				return IsNull(tableG1.v_noColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void Setv_noNull()
			{
				this[tableG1.v_noColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}
		}

		public class VehicleRow : global::System.Data.DataRow
		{
			private EmiDataSet.VehicleDataTable tableVehicle;

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			internal VehicleRow(global::System.Data.DataRowBuilder rb)
				: base(rb)
			{
				tableVehicle = (EmiDataSet.VehicleDataTable)base.Table;
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string id
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.idColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'id' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.idColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string vehicle_no
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.vehicle_noColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'vehicle_no' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.vehicle_noColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string aname
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.anameColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'aname' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.anameColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string engine
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.engineColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'engine' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.engineColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string chassis
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.chassisColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'chassis' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.chassisColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string vname
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.vnameColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'vname' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.vnameColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string model
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVehicle.modelColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'model' in table 'Vehicle' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVehicle.modelColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsidNull()
			{
				return IsNull(tableVehicle.idColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetidNull()
			{
				base[tableVehicle.idColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool Isvehicle_noNull()
			{
				return IsNull(tableVehicle.vehicle_noColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void Setvehicle_noNull()
			{
				base[tableVehicle.vehicle_noColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsanameNull()
			{
				return IsNull(tableVehicle.anameColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetanameNull()
			{
				base[tableVehicle.anameColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsengineNull()
			{
				return IsNull(tableVehicle.engineColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetengineNull()
			{
				base[tableVehicle.engineColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IschassisNull()
			{
				return IsNull(tableVehicle.chassisColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetchassisNull()
			{
				base[tableVehicle.chassisColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsvnameNull()
			{
				return IsNull(tableVehicle.vnameColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetvnameNull()
			{
				base[tableVehicle.vnameColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public bool IsmodelNull()
			{
				return IsNull(tableVehicle.modelColumn);
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public void SetmodelNull()
			{
				base[tableVehicle.modelColumn] = RuntimeHelpers.GetObjectValue(global::System.Convert.DBNull);
			}
		}

		public partial class VAccountRow : global::System.Data.DataRow
		{
			private EmiDataSet.VAccountDataTable tableVAccount;

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			internal VAccountRow(global::System.Data.DataRowBuilder rb)
				: base(rb)
			{
				tableVAccount = (EmiDataSet.VAccountDataTable)base.Table;
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string Id
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVAccount.IdColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'Id' in table 'VAccount' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVAccount.IdColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public string vname
			{
				get
				{
					try
					{
						return Conversions.ToString(base[tableVAccount.vnameColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'vname' in table 'VAccount' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVAccount.vnameColumn] = value;
				}
			}

			[global::System.Diagnostics.DebuggerNonUserCode]
			[global::System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")]
			public DateTime agdate
			{
				get
				{
					try
					{
						return Conversions.ToDate(base[tableVAccount.agdateColumn]);
					}
					catch (global::System.InvalidCastException innerException)
					{
						ProjectData.SetProjectError((Exception)innerException);
						InvalidCastException ex = innerException;
						throw new global::System.Data.StrongTypingException("The value for column 'agdate' in table 'VAccount' is DBNull.", (Exception)ex);
					}
				}
				set
				{
					base[tableVAccount.agdateColumn] = value;
				}
			}
		}
	}
}
