Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "ᴾಥ_ಥᴾ Windows \(ò_ó)/ Form Code ᕕ( ᐛ )ᕗ"

	'(Back1)


	'-> 中ボス
	'(Back3)
	'-> 敵、敵弾、弾ライフ、座標など設定
	Private Sub Put_Teki1_1_Tama_No3()
		' Every spawn and move below runs only while m_Back_No is 3. On other stages nothing in
		' this method advances.
		If m_Back_No = 3 Then
			'-> 赤色のザコ 速度）遅い　攻撃）珠状の塊　　移動）弧状移動
			For Index As Integer = 30 To 36
				' VB's And does not short-circuit, so Py(Index) is read even outside the time
				' window. Py must therefore hold every index this method uses, up to 56. Both time
				' bounds are inclusive, so 500 and 5200 pass. The y test keeps a 100 margin at
				' both ends; for example, with B720 at 720, y must be 100 to 620.
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_V1_Val0_0_0(Index)
				End If
			Next
			' Move runs on every call whatever the time window, so a group already spawned keeps
			' moving and its shots keep flying after 5200. Only new spawns stop.
			MoveTeki1_1_C_V1_Val0_0_0()

			'-> 赤色のザコ 速度）速い　攻撃）珠状の塊　移動）弧状移動
			For Index As Integer = 30 To 43
				' Slots 30 to 43 overlap the 30 to 36 loop above, so one slot can set both groups
				' in the same call. The order of the Set calls decides which runs first.
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_V2_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_C_V2_Val0_0_0()

			'-> 赤色のザコ 速度）速い　攻撃）珠状の塊　移動）逆弧状移動
			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_V3_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_C_V3_Val0_0_0()

			'-> 青色の中ボス 速度）遅い　攻撃）珠状の塊　移動）逆弧状移動
			For Index As Integer = 37 To 40
				' This window closes at 3200, earlier than the 5200 used by the other groups.
				If m_GameTime >= 500 And m_GameTime <= 3200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_Ut_V2_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_C_Ut_V2_Val0_0_0()

			'-> 緑色のサブ機(左) 速度）遅い　攻撃）珠状の塊　移動）左サブ弧状移動
			'-> 緑色のサブ機(右) 速度）遅い　攻撃）珠状の塊　移動）右サブ弧状移動
			'-> 赤色のザコ 速度）速い　攻撃）珠状の塊　移動）逆弧状移動
			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_L_V5_Val0_0_0(Index)
					SetTeki1_1_C_R_V5_Val0_0_0(Index)
				End If
			Next
			' Slot 56 is tested on its own. It is the highest index used here, so the position
			' arrays must reach it.
			For Index As Integer = 56 To 56
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_C_L_V5_Val0_0_0(Index)
					SetTeki1_1_C_R_V5_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_C_L_V5_Val0_0_0()
			MoveTeki1_1_C_R_V5_Val0_0_0()

			'-> 緑色のサブ機(左) 速度）遅い　攻撃）直線上に弾　移動）左サブに追従
			'-> 緑色のサブ機(右) 速度）遅い　攻撃）直線上に弾　移動）右サブに追従
			For Index As Integer = 30 To 36
				' Arm groups open their window at 200, earlier than the 500 used by the groups
				' above.
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Arm_L_V3_Val0_0_0(Index)
					SetTeki1_1_Arm_R_V3_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_Arm_L_V3_Val0_0_0()
			MoveTeki1_1_Arm_R_V3_Val0_0_0()

			'-> 緑色のサブ機(左) 速度）遅い　攻撃）回転する弾　移動）左サブに追従
			'-> 緑色のサブ機(右) 速度）遅い　攻撃）回転する弾　移動）右サブに追従
			For Index As Integer = 30 To 36
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Arm_L_V5_Val0_0_0(Index)
					SetTeki1_1_Arm_R_V5_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 56 To 56
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Arm_L_V5_Val0_0_0(Index)
					SetTeki1_1_Arm_R_V5_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_Arm_L_V5_Val0_0_0()
			MoveTeki1_1_Arm_R_V5_Val0_0_0()

			'-> 黄色の中ボス 速度）普通　攻撃）黄色いブロック　移動）画面と同じ動き
			For Index As Integer = 37 To 40
				' Unlike most groups, y may reach 100 past B720 and must be at least 60. X must
				' sit 10 inside each edge of the span WG to B640 + WG; for example, with WG at 0
				' and B640 at 640, x runs from 10 to 630. This window runs to 6200.
				If m_GameTime >= 500 And m_GameTime <= 6200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_YW_V2_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_YW_V2_Val0_0_0()

			'-> シックスタンの死兵 速度）←→　攻撃）バックパック追従　移動）後ろ追従
			For Index As Integer = 30 To 43
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V36_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 56 To 56
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V36_Val0_0_0(Index)
				End If
			Next
			' The V36 group advances with two Move calls each pass, Val0_0_0 then Val0_0_1.
			MoveTeki1_1_V36_Val0_0_0()
			MoveTeki1_1_V36_Val0_0_1()

			'-> 緑色の移動物 速度）遅い　攻撃）大きくジャンプ　移動）逆弧状移動
			For Index As Integer = 0 To 29
				' Slots 0 to 29, with a lower y bound of 60 rather than
				' 100.
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_C_V1_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_Hou_C_V1_Val0_0_0()

			'-> 緑色のパワーボール（左） 速度）速い　攻撃）跳ね弾　移動）弧状移動
			'-> 緑色のパワーボール（右） 速度）速い　攻撃）跳ね弾　移動）逆弧状移動
			For Index As Integer = 5 To 9
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_L_V1_Val0_0_0(Index)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 30 To 36
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_L_V1_Val0_0_0(Index)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 37 To 43
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_L_V1_Val0_0_0(Index)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 56 To 56
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_L_V1_Val0_0_0(Index)
					SetTeki1_1_Hou_R_V1_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_Hou_L_V1_Val0_0_0()
			MoveTeki1_1_Hou_R_V1_Val0_0_0()

			'-> 緑色のパワーボール（左） 速度）速い　攻撃）大きくジャンプするビーム　移動）弧状移動
			'-> 緑色のパワーボール（右） 速度）速い　攻撃）大きくジャンプするビーム　移動）逆弧状移動
			For Index As Integer = 5 To 9
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 60 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Hou_L_V1_Val1_0_0(Index)
					SetTeki1_1_Hou_R_V1_Val1_0_0(Index)
				End If
			Next
			MoveTeki1_1_Hou_L_V1_Val1_0_0()
			MoveTeki1_1_Hou_R_V1_Val1_0_0()

			'-> 赤色のセットノーピース　（左）　速度）速い　攻撃）青いバズーカ　移動）弱アクセル
			'-> 赤色のセットノーピース　（右）　速度）速い　攻撃）白いバズーカ　移動）弱アクセル
			For Index As Integer = 56 To 56
				If m_GameTime >= 200 And m_GameTime <= 5200 And ch_Teki1_1_Py(Index) >= 0 + 100 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_Setuno_L_V7_Val0_0_0(Index)
					SetTeki1_1_Setuno_R_V7_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_Setuno_L_V7_Val0_0_0()
			MoveTeki1_1_Setuno_R_V7_Val0_0_0()

			'-> シックスタンの死兵 速度）速い　攻撃）敵吸い込み　移動）急降下
			For Index As Integer = 0 To 29
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 80 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_C_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 37 To 43
				' Slots 37 to 43 and slot 56 need y of at least 180, while slots 0 to 29 above
				' only need 80.
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 180 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_C_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 56 To 56
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 180 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_C_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_V18_108_En_C_Val0_0_0()

			'-> 緑色のサブ機(左)　速度）速い　攻撃）369の弾　移動）左急降下
			'-> 緑色のサブ機(右)　速度）速い　攻撃）369の弾　移動）右急降下
			For Index As Integer = 30 To 36
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 80 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_L_Val0_0_0(Index)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 37 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 180 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_L_Val0_0_0(Index)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Index)
				End If
			Next
			For Index As Integer = 56 To 56
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 180 And ch_Teki1_1_Py(Index) <= B720 - 100 Then
					'-> 敵の設定
					SetTeki1_1_V18_108_En_L_Val0_0_0(Index)
					SetTeki1_1_V18_108_En_R_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_V18_108_En_L_Val0_0_0()
			MoveTeki1_1_V18_108_En_R_Val0_0_0()

			'-> 黄色の中ボス 速度）普通　攻撃）黄色いバルカン　移動）画面と同じ動き
			For Index As Integer = 30 To 40
				' This x and y test is shared by every BW group below: x sits 10 inside each edge
				' of WG to B640 + WG, and y runs from 150 to B720 + 100.
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_V2_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_V2_Val0_0_0()

			' Same slots and test as the loop above, so a slot in range sets both BW_V2 variants
			' in one call.
			For Index As Integer = 30 To 40
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_V2_Val1_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_V2_Val1_0_0()

			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_L_V2_Val0_0_0(Index)
					SetTeki1_1_BW_R_V2_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_L_V2_Val0_0_0()
			MoveTeki1_1_BW_R_V2_Val0_0_0()

			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_L_V3_Val0_0_0(Index)
					SetTeki1_1_BW_R_V3_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_L_V3_Val0_0_0()
			MoveTeki1_1_BW_R_V3_Val0_0_0()

			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_L_V5_Val0_0_0(Index)
					SetTeki1_1_BW_R_V5_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_L_V5_Val0_0_0()
			MoveTeki1_1_BW_R_V5_Val0_0_0()

			For Index As Integer = 41 To 43
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_L_V7_Val0_0_0(Index)
					SetTeki1_1_BW_R_V7_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_L_V7_Val0_0_0()
			MoveTeki1_1_BW_R_V7_Val0_0_0()

			For Index As Integer = 56 To 56
				If m_GameTime >= 500 And m_GameTime <= 5200 And ch_Teki1_1_Px(Index) >= 0 + 10 + WG And ch_Teki1_1_Px(Index) <= B640 - 10 + WG And ch_Teki1_1_Py(Index) >= 0 + 150 And ch_Teki1_1_Py(Index) <= B720 + 100 Then
					'-> 敵の設定
					SetTeki1_1_BW_L_V9_Val0_0_0(Index)
					SetTeki1_1_BW_R_V9_Val0_0_0(Index)
				End If
			Next
			MoveTeki1_1_BW_L_V9_Val0_0_0()
			MoveTeki1_1_BW_R_V9_Val0_0_0()

		End If

	End Sub

#End Region

End Class
