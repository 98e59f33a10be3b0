Option Strict Off
Option Explicit On

Partial Public Class easYgenX800
    Inherits Controller

    ''' <summary>
    ''' Fills every display-text table for this controller model. The _C tables hold Simplified
    ''' Chinese, the _TW tables Traditional Chinese and the _E tables English. Each assignment
    ''' creates a new array, so every instance gets its own copies, and changing an entry on one
    ''' instance leaves other instances unchanged. Within each group of three, the tables keep the
    ''' same length and order, so index n names the same item in every language. An entry added,
    ''' removed or moved in one table has to be mirrored at the same index in the other two.
    ''' </summary>
    Public Sub New()

        ' Input function labels, 53 entries numbered 00 to 52. The two-digit prefix of each text
        ' equals its zero-based index, so _Input_C(28) begins with "28". Slots 32 and 35 hold
        ' placeholder text (保留). They stay in the list so every later entry keeps the index its
        ' prefix shows. Deleting either would move 33 onward down by one, and the shown numbers
        ' would no longer match positions.
        _Input_C = New String() {"00 用户自定义", _
        "01 预热完成",
        "02 报警静音",
        "03 报警复位",
        "04 60Hz有效",
        "05 灯测试",
        "06 面板按键禁止",
        "07 手动模式输入",
        "08 怠速模式",
        "09 自动停机禁止",
        "10 自动开机禁止",
        "11 定时开机禁止",
        "12 停机模式输入",
        "13 发电合闸状态输入",
        "14 发电带载禁止",
        "15 市电合闸状态输入",
        "16 市电带载禁止",
        "17 自动模式输入",
        "18 自动模式禁止",
        "19 控制器LCD背光控制",
        "20 控制器音响控制",
        "21 报警停机禁止",
        "22 仪表模式",
        "23 复位维护1时间",
        "24 复位维护2时间",
        "25 复位维护3时间",
        "26 温度高停机输入",
        "27 油压低停机输入",
        "28 远程开机(带载)",
        "29 远程开机(不带载)",
        "30 手动开机输入",
        "31 远程开机(按需)",
        "32 保留",
        "33 模拟停机按键",
        "34 模拟手动按键",
        "35 保留",
        "36 模拟自动按键",
        "37 模拟起动按键",
        "38 模拟发电合分闸按键",
        "39 模拟市电合分闸按键",
        "40 水位低停机输入",
        "41 爆震停机输入",
        "42 中间转速输入",
        "43 额定转速输入",
        "44 主用选择",
        "45 模拟市电正常",
        "46 模拟市电异常",
        "47 选择性配置1有效",
        "48 选择性配置2有效",
        "49 选择性配置3有效",
        "50 燃气泄漏停机输入",
        "51 脉冲升速输入",
        "52 脉冲降速输入"}
        ' Traditional Chinese input labels with the same 53 entries and order as _Input_C, so
        ' index n names the same input function in both. Placeholders sit at 32 and 35 here too.
        _Input_TW = New String() {"00 用戶自定義", _
        "01 預熱完成",
        "02 報警靜音",
        "03 報警複位",
        "04 60Hz有效",
        "05 燈測試",
        "06 面板按鍵禁止",
        "07 手動模式輸入",
        "08 怠速模式",
        "09 自動停機禁止",
        "10 自動開機禁止",
        "11 定時開機禁止",
        "12 停機模式輸入",
        "13 發電合閘狀態輸入",
        "14 發電帶載禁止",
        "15 市電合閘狀態輸入",
        "16 市電帶載禁止",
        "17 自動模式輸入",
        "18 自動模式禁止",
        "19 控制器LCD背光控制",
        "20 控制器音響控制",
        "21 報警停機禁止",
        "22 儀錶模式",
        "23 複位維護1時間",
        "24 複位維護2時間",
        "25 複位維護3時間",
        "26 溫度高停機輸入",
        "27 油壓低停機輸入",
        "28 遠程開機(帶載)",
        "29 遠程開機(不帶載)",
        "30 手動開機輸入",
        "31 遠程開機(按需)",
        "32 保留",
        "33 模擬停機按鍵",
        "34 模擬手動按鍵",
        "35 保留",
        "36 模擬自動按鍵",
        "37 模擬起動按鍵",
        "38 模擬發電合分閘按鍵",
        "39 模擬市電合分閘按鍵",
        "40 水位低停機輸入",
        "41 爆震停機輸入",
        "42 中間轉速輸入",
        "43 額定轉速輸入",
        "44 主用選擇",
        "45 模擬市電正常",
        "46 模擬市電异常",
        "47 選擇性配置1有效",
        "48 選擇性配置2有效",
        "49 選擇性配置3有效",
        "50 燃氣泄漏停機輸入",
        "51 脈沖升速輸入",
        "52 脈沖降速輸入"}
        ' English input labels, 53 entries in the same order as the two Chinese tables. Worked
        ' offsets: maintenance resets 1–3 are at 23–25 (index = 22 + n), and alternative sets 1–3
        ' at 47–49 (index = 46 + n). The operation-mode lock inputs are 07 MAN, 12 STOP and 17
        ' AUTO, with 18 as the AUTO inhibit. The breaker feedback inputs are 13 (GCB closed) and
        ' 15 (MCB closed), each followed by its close-inhibit input at 14 and 16. Entries shown as
        ' "-" at 32 and 35 are placeholders that keep later indexes aligned.
        _Input_E = New String() {"00 User defined", _
        "01 Preheating Finished",
        "02 Mute alarm buzzer",
        "03 Ext. acknowledge",
        "04 Enable 60Hz ECU",
        "05 Lamp test",
        "06 Lock keypad",
        "07 Operation mode MAN lock",
        "08 Idle mode",
        "09 Inhibit auto stop",
        "10 Inhibit auto start",
        "11 Inhibit scheduled run",
        "12 Operation mode STOP lock",
        "13 GCB closed",
        "14 Inhibit GCB to close",
        "15 MCB closed",
        "16 Inhibit MCB to close",
        "17 Operation mode AUTO lock",
        "18 Operation mode AUTO inhibit",
        "19 Activate backlight",
        "20 Activate internal buzzer",
        "21 Override shutdown alarms",
        "22 Annunciator mode",
        "23 Reset maintenance 1",
        "24 Reset maintenance 2",
        "25 Reset maintenance 3",
        "26 High temperature",
        "27 Low oil pressure",
        "28 Start request in AUTO",
        "29 Start w/o load in AUTO",
        "30 Start request in MANUAL",
        "31 Remote start demand",
        "32 -",
        "33 Remote STOP button",
        "34 Remote MANUAL button",
        "35 -",
        "36 Remote AUTO button",
        "37 Remote START button",
        "38 Remote GCB open/close button",
        "39 Remote MCB open/close button",
        "40 Low coolant level",
        "41 Detonation shutdown (Gas engine)",
        "42 Middle speed",
        "43 Rated speed",
        "44 First priority",
        "45 Enforce mains ok",
        "46 Enforce mains fail",
        "47 Alternative set 1",
        "48 Alternative set 2",
        "49 Alternative set 3",
        "50 Gas leakage shutdown",
        "51 Raise speed (ECU)",
        "52 Lower speed (ECU)"}
        ' Output function labels, 300 entries numbered 000 to 299. The three-digit prefix of each
        ' text equals its zero-based index. Numbered ranges follow simple offsets. Time-period
        ' outputs 1–6 are at 001–006 (index = n) and combination outputs 1–6 at 007–012 (index = 6
        ' + n). Discrete inputs 1–8 are at 069–076 (index = 68 + n, so input 8 is 76). Expansion
        ' switch inputs 1–16 are at 081–096 (index = 80 + n, so input 16 is 96). The analog-input
        ' alarms at 137–161 do not run in input order. Index 137 is input 3 high shutdown, 138–141
        ' belong to input 2, 142–145 to input 3, and 146–149 to input 1. The wire-break entries
        ' for inputs 1, 2, 4 and 5 sit together at 158–161, while input 3's is at 145. An input's
        ' alarm therefore has to be looked up at its listed index, not computed from the input
        ' number. The long placeholder runs at 162–229 and 236–299 keep the table at 300 entries
        ' and keep 230–235 at their numbered positions.
        _Output_C = New String() {"000 未使用", _
        "001 自定义时间段输出1",
        "002 自定义时间段输出2",
        "003 自定义时间段输出3",
        "004 自定义时间段输出4",
        "005 自定义时间段输出5",
        "006 自定义时间段输出6",
        "007 自定义组合输出1",
        "008 自定义组合输出2",
        "009 自定义组合输出3",
        "010 自定义组合输出4",
        "011 自定义组合输出5",
        "012 自定义组合输出6",
        "013 保留",
        "014 保留",
        "015 燃气加浓控制",
        "016 燃气点火控制",
        "017 风门控制",
        "018 音响报警",
        "019 百叶窗控制",
        "020 燃油泵控制",
        "021 加热器控制",
        "022 冷却器控制",
        "023 预供燃油输出",
        "024 发电机充磁输出",
        "025 机油预润滑输出",
        "026 遥控输出",
        "027 保留",
        "028 分闸输出",
        "029 发电合闸输出",
        "030 发电分闸输出",
        "031 市电合闸输出",
        "032 市电分闸输出",
        "033 起动继电器输出",
        "034 燃油继电器输出",
        "035 怠速控制",
        "036 升速输出",
        "037 降速输出",
        "038 得电停机控制",
        "039 脉冲降速输出",
        "040 ECU停机",
        "041 ECU电源",
        "042 脉冲升速输出",
        "043 起动成功输出",
        "044 发电正常输出",
        "045 发电有效",
        "046 市电正常输出",
        "047 保留",
        "048 公共报警",
        "049 公共跳闸停机报警",
        "050 公共停机报警",
        "051 公共跳闸不停机报警",
        "052 公共警告报警",
        "053 保留",
        "054 电池电压过高",
        "055 电池电压过低",
        "056 充电失败",
        "057 保留",
        "058 保留",
        "059 保留",
        "060 ECU警告报警",
        "061 ECU停机报警",
        "062 ECU通信失败",
        "063 保留",
        "064 保留",
        "065 保留",
        "066 保留",
        "067 保留",
        "068 保留",
        "069 输入口1有效",
        "070 输入口2有效",
        "071 输入口3有效",
        "072 输入口4有效",
        "073 输入口5有效",
        "074 输入口6有效",
        "075 输入口7有效",
        "076 输入口8有效",
        "077 保留",
        "078 保留",
        "079 保留",
        "080 保留",
        "081 扩展开关输入1有效",
        "082 扩展开关输入2有效",
        "083 扩展开关输入3有效",
        "084 扩展开关输入4有效",
        "085 扩展开关输入5有效",
        "086 扩展开关输入6有效",
        "087 扩展开关输入7有效",
        "088 扩展开关输入8有效",
        "089 扩展开关输入9有效",
        "090 扩展开关输入10有效",
        "091 扩展开关输入11有效",
        "092 扩展开关输入12有效",
        "093 扩展开关输入13有效",
        "094 扩展开关输入14有效",
        "095 扩展开关输入15有效",
        "096 扩展开关输入16有效",
        "097 保留",
        "098 保留",
        "099 紧急停机报警",
        "100 起动失败报警",
        "101 停机失败警告",
        "102 欠速警告",
        "103 欠速停机",
        "104 超速警告",
        "105 超速停机报警",
        "106 保留",
        "107 保留",
        "108 保留",
        "109 发电过频警告",
        "110 发电过频停机",
        "111 发电过压警告",
        "112 发电过压停机",
        "113 发电欠频警告",
        "114 发电欠频停机",
        "115 发电欠压警告",
        "116 发电欠压停机",
        "117 发电缺相",
        "118 发电逆相序",
        "119 保留",
        "120 过功率报警",
        "121 保留",
        "122 逆功率",
        "123 过流报警",
        "124 保留",
        "125 无市电",
        "126 市电过频",
        "127 市电过压",
        "128 市电欠频",
        "129 市电欠压",
        "130 市电相序错误",
        "131 市电缺相",
        "132 保留",
        "133 保留",
        "134 保留",
        "135 保留",
        "136 保留",
        "137 模拟输入口3高停机",
        "138 模拟输入口2低停机",
        "139 模拟输入口2高警告",
        "140 模拟输入口2低警告",
        "141 模拟输入口2高停机",
        "142 模拟输入口3高警告",
        "143 模拟输入口3低警告",
        "144 模拟输入口3低停机",
        "145 模拟输入口3开路",
        "146 模拟输入口1高警告",
        "147 模拟输入口1低警告",
        "148 模拟输入口1高停机",
        "149 模拟输入口1低停机",
        "150 模拟输入口4高警告",
        "151 模拟输入口4低警告",
        "152 模拟输入口4高停机",
        "153 模拟输入口4低停机",
        "154 模拟输入口5高警告",
        "155 模拟输入口5低警告",
        "156 模拟输入口5高停机",
        "157 模拟输入口5低停机",
        "158 模拟输入口1开路",
        "159 模拟输入口2开路",
        "160 模拟输入口4开路",
        "161 模拟输入口5开路",
        "162 保留",
        "163 保留",
        "164 保留",
        "165 保留",
        "166 保留",
        "167 保留",
        "168 保留",
        "169 保留",
        "170 保留",
        "171 保留",
        "172 保留",
        "173 保留",
        "174 保留",
        "175 保留",
        "176 保留",
        "177 保留",
        "178 保留",
        "179 保留",
        "180 保留",
        "181 保留",
        "182 保留",
        "183 保留",
        "184 保留",
        "185 保留",
        "186 保留",
        "187 保留",
        "188 保留",
        "189 保留",
        "190 保留",
        "191 保留",
        "192 保留",
        "193 保留",
        "194 保留",
        "195 保留",
        "196 保留",
        "197 保留",
        "198 保留",
        "199 保留",
        "200 保留",
        "201 保留",
        "202 保留",
        "203 保留",
        "204 保留",
        "205 保留",
        "206 保留",
        "207 保留",
        "208 保留",
        "209 保留",
        "210 保留",
        "211 保留",
        "212 保留",
        "213 保留",
        "214 保留",
        "215 保留",
        "216 保留",
        "217 保留",
        "218 保留",
        "219 保留",
        "220 保留",
        "221 保留",
        "222 保留",
        "223 保留",
        "224 保留",
        "225 保留",
        "226 保留",
        "227 保留",
        "228 保留",
        "229 保留",
        "230 系统在停机模式",
        "231 系统在手动模式",
        "232 保留",
        "233 系统在自动模式",
        "234 发电带载指示",
        "235 市电带载指示",
        "236 保留",
        "237 保留",
        "238 保留",
        "239 保留",
        "240 保留",
        "241 保留",
        "242 保留",
        "243 保留",
        "244 保留",
        "245 保留",
        "246 保留",
        "247 保留",
        "248 保留",
        "249 保留",
        "250 保留",
        "251 保留",
        "252 保留",
        "253 保留",
        "254 保留",
        "255 保留",
        "256 保留",
        "257 保留",
        "258 保留",
        "259 保留",
        "260 保留",
        "261 保留",
        "262 保留",
        "263 保留",
        "264 保留",
        "265 保留",
        "266 保留",
        "267 保留",
        "268 保留",
        "269 保留",
        "270 保留",
        "271 保留",
        "272 保留",
        "273 保留",
        "274 保留",
        "275 保留",
        "276 保留",
        "277 保留",
        "278 保留",
        "279 保留",
        "280 保留",
        "281 保留",
        "282 保留",
        "283 保留",
        "284 保留",
        "285 保留",
        "286 保留",
        "287 保留",
        "288 保留",
        "289 保留",
        "290 保留",
        "291 保留",
        "292 保留",
        "293 保留",
        "294 保留",
        "295 保留",
        "296 保留",
        "297 保留",
        "298 保留",
        "299 保留"}
        ' Traditional Chinese output labels with the same 300 entries and order as _Output_C,
        ' including the out-of-order analog-input alarms at 137–161 and the placeholder runs.
        _Output_TW = New String() {"000 未使用", _
        "001 自定義時間段輸出1",
        "002 自定義時間段輸出2",
        "003 自定義時間段輸出3",
        "004 自定義時間段輸出4",
        "005 自定義時間段輸出5",
        "006 自定義時間段輸出6",
        "007 自定義組合輸出1",
        "008 自定義組合輸出2",
        "009 自定義組合輸出3",
        "010 自定義組合輸出4",
        "011 自定義組合輸出5",
        "012 自定義組合輸出6",
        "013 保留",
        "014 保留",
        "015 燃氣加濃控制",
        "016 燃氣點火控制",
        "017 風門控制",
        "018 音響報警",
        "019 百葉窗控制",
        "020 燃油泵控制",
        "021 加熱器控制",
        "022 冷却器控制",
        "023 預供燃油輸出",
        "024 發電機充磁輸出",
        "025 機油預潤滑輸出",
        "026 遙控輸出",
        "027 保留",
        "028 分閘輸出",
        "029 發電合閘輸出",
        "030 發電分閘輸出",
        "031 市電合閘輸出",
        "032 市電分閘輸出",
        "033 起動繼電器輸出",
        "034 燃油繼電器輸出",
        "035 怠速控制",
        "036 升速輸出",
        "037 降速輸出",
        "038 得電停機控制",
        "039 脉衝降速輸出",
        "040 ECU停機",
        "041 ECU電源",
        "042 脉衝升速輸出",
        "043 起動成功輸出",
        "044 發電正常輸出",
        "045 發電有效",
        "046 市電正常輸出",
        "047 保留",
        "048 公共報警",
        "049 公共跳閘停機報警",
        "050 公共停機報警",
        "051 公共跳閘不停機報警",
        "052 公共警告報警",
        "053 保留",
        "054 電池電壓過高",
        "055 電池電壓過低",
        "056 充電失敗",
        "057 保留",
        "058 保留",
        "059 保留",
        "060 ECU警告報警",
        "061 ECU停機報警",
        "062 ECU通信失敗",
        "063 保留",
        "064 保留",
        "065 保留",
        "066 保留",
        "067 保留",
        "068 保留",
        "069 輸入口1有效",
        "070 輸入口2有效",
        "071 輸入口3有效",
        "072 輸入口4有效",
        "073 輸入口5有效",
        "074 輸入口6有效",
        "075 輸入口7有效",
        "076 輸入口8有效",
        "077 保留",
        "078 保留",
        "079 保留",
        "080 保留",
        "081 擴展開關輸入1有效",
        "082 擴展開關輸入2有效",
        "083 擴展開關輸入3有效",
        "084 擴展開關輸入4有效",
        "085 擴展開關輸入5有效",
        "086 擴展開關輸入6有效",
        "087 擴展開關輸入7有效",
        "088 擴展開關輸入8有效",
        "089 擴展開關輸入9有效",
        "090 擴展開關輸入10有效",
        "091 擴展開關輸入11有效",
        "092 擴展開關輸入12有效",
        "093 擴展開關輸入13有效",
        "094 擴展開關輸入14有效",
        "095 擴展開關輸入15有效",
        "096 擴展開關輸入16有效",
        "097 保留",
        "098 保留",
        "099 緊急停機報警",
        "100 起動失敗報警",
        "101 停機失敗警告",
        "102 欠速警告",
        "103 欠速停機",
        "104 超速警告",
        "105 超速停機報警",
        "106 保留",
        "107 保留",
        "108 保留",
        "109 發電過頻警告",
        "110 發電過頻停機",
        "111 發電過壓警告",
        "112 發電過壓停機",
        "113 發電欠頻警告",
        "114 發電欠頻停機",
        "115 發電欠壓警告",
        "116 發電欠壓停機",
        "117 發電缺相",
        "118 發電逆相序",
        "119 保留",
        "120 過功率報警",
        "121 保留",
        "122 逆功率",
        "123 過流報警",
        "124 保留",
        "125 無市電",
        "126 市電過頻",
        "127 市電過壓",
        "128 市電欠頻",
        "129 市電欠壓",
        "130 市電相序錯誤",
        "131 市電缺相",
        "132 保留",
        "133 保留",
        "134 保留",
        "135 保留",
        "136 保留",
        "137 模擬輸入口3高停機",
        "138 模擬輸入口2低停機",
        "139 模擬輸入口2高警告",
        "140 模擬輸入口2低警告",
        "141 模擬輸入口2高停機",
        "142 模擬輸入口3高警告",
        "143 模擬輸入口3低警告",
        "144 模擬輸入口3低停機",
        "145 模擬輸入口3開路",
        "146 模擬輸入口1高警告",
        "147 模擬輸入口1低警告",
        "148 模擬輸入口1高停機",
        "149 模擬輸入口1低停機",
        "150 模擬輸入口4高警告",
        "151 模擬輸入口4低警告",
        "152 模擬輸入口4高停機",
        "153 模擬輸入口4低停機",
        "154 模擬輸入口5高警告",
        "155 模擬輸入口5低警告",
        "156 模擬輸入口5高停機",
        "157 模擬輸入口5低停機",
        "158 模擬輸入口1開路",
        "159 模擬輸入口2開路",
        "160 模擬輸入口4開路",
        "161 模擬輸入口5開路",
        "162 保留",
        "163 保留",
        "164 保留",
        "165 保留",
        "166 保留",
        "167 保留",
        "168 保留",
        "169 保留",
        "170 保留",
        "171 保留",
        "172 保留",
        "173 保留",
        "174 保留",
        "175 保留",
        "176 保留",
        "177 保留",
        "178 保留",
        "179 保留",
        "180 保留",
        "181 保留",
        "182 保留",
        "183 保留",
        "184 保留",
        "185 保留",
        "186 保留",
        "187 保留",
        "188 保留",
        "189 保留",
        "190 保留",
        "191 保留",
        "192 保留",
        "193 保留",
        "194 保留",
        "195 保留",
        "196 保留",
        "197 保留",
        "198 保留",
        "199 保留",
        "200 保留",
        "201 保留",
        "202 保留",
        "203 保留",
        "204 保留",
        "205 保留",
        "206 保留",
        "207 保留",
        "208 保留",
        "209 保留",
        "210 保留",
        "211 保留",
        "212 保留",
        "213 保留",
        "214 保留",
        "215 保留",
        "216 保留",
        "217 保留",
        "218 保留",
        "219 保留",
        "220 保留",
        "221 保留",
        "222 保留",
        "223 保留",
        "224 保留",
        "225 保留",
        "226 保留",
        "227 保留",
        "228 保留",
        "229 保留",
        "230 系統在停機模式",
        "231 系統在手動模式",
        "232 保留",
        "233 系統在自動模式",
        "234 發電帶載指示",
        "235 市電帶載指示",
        "236 保留",
        "237 保留",
        "238 保留",
        "239 保留",
        "240 保留",
        "241 保留",
        "242 保留",
        "243 保留",
        "244 保留",
        "245 保留",
        "246 保留",
        "247 保留",
        "248 保留",
        "249 保留",
        "250 保留",
        "251 保留",
        "252 保留",
        "253 保留",
        "254 保留",
        "255 保留",
        "256 保留",
        "257 保留",
        "258 保留",
        "259 保留",
        "260 保留",
        "261 保留",
        "262 保留",
        "263 保留",
        "264 保留",
        "265 保留",
        "266 保留",
        "267 保留",
        "268 保留",
        "269 保留",
        "270 保留",
        "271 保留",
        "272 保留",
        "273 保留",
        "274 保留",
        "275 保留",
        "276 保留",
        "277 保留",
        "278 保留",
        "279 保留",
        "280 保留",
        "281 保留",
        "282 保留",
        "283 保留",
        "284 保留",
        "285 保留",
        "286 保留",
        "287 保留",
        "288 保留",
        "289 保留",
        "290 保留",
        "291 保留",
        "292 保留",
        "293 保留",
        "294 保留",
        "295 保留",
        "296 保留",
        "297 保留",
        "298 保留",
        "299 保留"}
        ' English output labels, matching _Output_C and _Output_TW entry for entry, 300 entries.
        ' The operation-mode outputs are 230 STOP, 231 MAN and 233 AUTO, with 232 as a placeholder
        ' between them. Breaker-closed indications follow at 234 (GCB) and 235 (MCB). Breaker
        ' commands sit at 028–032: 028 opens either breaker, 029/030 close and open the GCB, and
        ' 031/032 close and open the MCB. Entries marked "-" are placeholders that hold their
        ' index so later prefixes still match positions.
        _Output_E = New String() {"000 Not used", _
        "001 Engine flag 1",
        "002 Engine flag 2",
        "003 Engine flag 3",
        "004 Engine flag 4",
        "005 Engine flag 5",
        "006 Engine flag 6",
        "007 Logic flag 1",
        "008 Logic flag 2",
        "009 Logic flag 3",
        "010 Logic flag 4",
        "011 Logic flag 5",
        "012 Logic flag 6",
        "013 -",
        "014 -",
        "015 Gas choke on",
        "016 Gas ignition",
        "017 Air flap",
        "018 Horn",
        "019 Ventilation louver",
        "020 Fuel pump control",
        "021 Heater control",
        "022 Cooler control",
        "023 Oil pre-supply",
        "024 Generator excitation",
        "025 Pre-lubrication",
        "026 Remote control bit",
        "027 -",
        "028 Open CB",
        "029 Close GCB",
        "030 Open GCB",
        "031 Close MCB",
        "032 Open MCB",
        "033 Starter",
        "034 Fuel / Gas",
        "035 Idle control",
        "036 Raise speed",
        "037 Lower speed",
        "038 Stop solenoid",
        "039 Pulse ECU to idle speed",
        "040 Stop ECU",
        "041 Activate ECU power ",
        "042 Pulse ECU to rated speed",
        "043 Generator started",
        "044 Generator volt./freq. OK",
        "045 Generator running",
        "046 Mains volt./freq. OK",
        "047 -",
        "048 Centralized alarm",
        "049 Centralized trip and stop alarm",
        "050 Centralized shutdown alarm",
        "051 Centralized trip alarm",
        "052 Centralized warning alarm",
        "053 -",
        "054 Battery overvoltage",
        "055 Battery undervoltage",
        "056 Charge alternator failure",
        "057 -",
        "058 -",
        "059 -",
        "060 ECU warning alarm",
        "061 ECU shutdown alarm",
        "062 ECU communication failure",
        "063 -",
        "064 -",
        "065 -",
        "066 -",
        "067 -",
        "068 -",
        "069 Discrete input 1 active",
        "070 Discrete input 2 active",
        "071 Discrete input 3 active",
        "072 Discrete input 4 active",
        "073 Discrete input 5 active",
        "074 Discrete input 6 active",
        "075 Discrete input 7 active",
        "076 Discrete input 8 active",
        "077 -",
        "078 -",
        "079 -",
        "080 -",
        "081 Ext. discrete input 1 active",
        "082 Ext. discrete input 2 active",
        "083 Ext. discrete input 3 active",
        "084 Ext. discrete input 4 active",
        "085 Ext. discrete input 5 active",
        "086 Ext. discrete input 6 active",
        "087 Ext. discrete input 7 active",
        "088 Ext. discrete input 8 active",
        "089 Ext. discrete input 9 active",
        "090 Ext. discrete input 10 active",
        "091 Ext. discrete input 11 active",
        "092 Ext. discrete input 12 active",
        "093 Ext. discrete input 13 active",
        "094 Ext. discrete input 14 active",
        "095 Ext. discrete input 15 active",
        "096 Ext. discrete input 16 active",
        "097 -",
        "098 -",
        "099 Emergency stop",
        "100 Start fail",
        "101 Engine stop malfunction",
        "102 Underspeed warning",
        "103 Underspeed shutdown",
        "104 Overspeed warning",
        "105 Overspeed shutdown",
        "106 -",
        "107 -",
        "108 -",
        "109 Gen. overfrequency warning",
        "110 Gen. overfrequency shutdown",
        "111 Gen. overvoltage warning",
        "112 Gen. overvoltage shutdown",
        "113 Gen. underfrequency warning",
        "114 Gen. underfrequency shutdown",
        "115 Gen. undervoltage warning",
        "116 Gen. undervoltage shutdown",
        "117 Gen. voltage asymmetry",
        "118 Gen. phase rotation mismatch",
        "119 -",
        "120 Overload",
        "121 -",
        "122 Reverse power",
        "123 Overcurrent",
        "124 -",
        "125 Mains failure",
        "126 Mains overfrequency",
        "127 Mains overvoltage",
        "128 Mains underfrequency",
        "129 Mains undervoltage",
        "130 Mains phase rotation mismatch",
        "131 Mains voltage asymmetry",
        "132 -",
        "133 -",
        "134 -",
        "135 -",
        "136 -",
        "137 Analog IN 3 high limit shutdown",
        "138 Analog IN 2 low limit shutdown",
        "139 Analog IN 2 high limit warning",
        "140 Analog IN 2 low limit warning",
        "141 Analog IN 2 high limit shutdown",
        "142 Analog IN 3 high limit warning",
        "143 Analog IN 3 low limit warning",
        "144 Analog IN 3 low limit shutdown",
        "145 Analog IN 3 wire break",
        "146 Analog IN 1 high limit warning",
        "147 Analog IN 1 low limit warning",
        "148 Analog IN 1 high limit shutdown",
        "149 Analog IN 1 low limit shutdown",
        "150 Analog IN 4 high limit warning",
        "151 Analog IN 4 low limit warning",
        "152 Analog IN 4 high limit shutdown",
        "153 Analog IN 4 low limit shutdown",
        "154 Analog IN 5 high limit warning",
        "155 Analog IN 5 low limit warning",
        "156 Analog IN 5 high limit shutdown",
        "157 Analog IN 5 low limit shutdown",
        "158 Analog IN 1 wire break",
        "159 Analog IN 2 wire break",
        "160 Analog IN 4 wire break",
        "161 Analog IN 5 wire break",
        "162 -",
        "163 -",
        "164 -",
        "165 -",
        "166 -",
        "167 -",
        "168 -",
        "169 -",
        "170 -",
        "171 -",
        "172 -",
        "173 -",
        "174 -",
        "175 -",
        "176 -",
        "177 -",
        "178 -",
        "179 -",
        "180 -",
        "181 -",
        "182 -",
        "183 -",
        "184 -",
        "185 -",
        "186 -",
        "187 -",
        "188 -",
        "189 -",
        "190 -",
        "191 -",
        "192 -",
        "193 -",
        "194 -",
        "195 -",
        "196 -",
        "197 -",
        "198 -",
        "199 -",
        "200 -",
        "201 -",
        "202 -",
        "203 -",
        "204 -",
        "205 -",
        "206 -",
        "207 -",
        "208 -",
        "209 -",
        "210 -",
        "211 -",
        "212 -",
        "213 -",
        "214 -",
        "215 -",
        "216 -",
        "217 -",
        "218 -",
        "219 -",
        "220 -",
        "221 -",
        "222 -",
        "223 -",
        "224 -",
        "225 -",
        "226 -",
        "227 -",
        "228 -",
        "229 -",
        "230 Operation mode STOP",
        "231 Operation mode MAN",
        "232 -",
        "233 Operation mode AUTO",
        "234 GCB closed",
        "235 MCB closed",
        "236 -",
        "237 -",
        "238 -",
        "239 -",
        "240 -",
        "241 -",
        "242 -",
        "243 -",
        "244 -",
        "245 -",
        "246 -",
        "247 -",
        "248 -",
        "249 -",
        "250 -",
        "251 -",
        "252 -",
        "253 -",
        "254 -",
        "255 -",
        "256 -",
        "257 -",
        "258 -",
        "259 -",
        "260 -",
        "261 -",
        "262 -",
        "263 -",
        "264 -",
        "265 -",
        "266 -",
        "267 -",
        "268 -",
        "269 -",
        "270 -",
        "271 -",
        "272 -",
        "273 -",
        "274 -",
        "275 -",
        "276 -",
        "277 -",
        "278 -",
        "279 -",
        "280 -",
        "281 -",
        "282 -",
        "283 -",
        "284 -",
        "285 -",
        "286 -",
        "287 -",
        "288 -",
        "289 -",
        "290 -",
        "291 -",
        "292 -",
        "293 -",
        "294 -",
        "295 -",
        "296 -",
        "297 -",
        "298 -",
        "299 -"}

        ' Automatic transfer states, 11 entries at indexes 0 to 10. Two pairs share the same
        ' Chinese text: index 1 reads the same as index 5, and index 2 the same as index 6. The
        ' English table tells them apart (1 "MCB closed" against 5 "Closing MCB", 2 "GCB closed"
        ' against 6 "Closing GCB"). Searching this table for a text to recover a state number
        ' always returns the lower index of such a pair, so a state must be carried as its index,
        ' not its Chinese text.
        _ATSState_C = New String() {"负载断开", "市电合闸", "发电合闸", "分闸", "开关转换", "市电合闸", "发电合闸", "等待分闸", "等待发电合闸", "等待市电合闸", "正常"}
        ' Traditional Chinese transfer states, 11 entries in the same order as _ATSState_C, with
        ' the same repeats at 1/5 and 2/6.
        _ATSState_TW = New String() {"負載斷開", "市電合閘", "發電合閘", "分閘", "開關轉換", "市電合閘", "發電合閘", "等待分閘", "等待發電合閘", "等待市電合閘", "正常"}
        ' English transfer states, 11 entries in the same order as the two Chinese tables. Indexes
        ' 7 to 9 are the waiting states, and 10 is "OK". Here each of the 11 texts is distinct,
        ' unlike the Chinese tables.
        _ATSState_E = New String() {"Load off", "MCB closed ", "GCB closed", "Opening", "Transfer rest", "Closing MCB", "Closing GCB", "Wait for opened", "Wait for GCB closed", "Wait for MCB closed", "OK"}

        ' Pressure sensor curve names, 16 entries numbered 00 to 15, with the prefix equal to the
        ' index. 00 is not used, 01 is the user resistance curve, and 02 and 15 are placeholders
        ' that keep the other curves at their numbered positions. The 10 Bar and 5 Bar variants of
        ' the same sensor family are separate entries (03 against 10, and 06 against 11 and 12).
        _Pressure_C = New String() {"00 不使用", _
        "01 自定义电阻曲线", _
        "02 保留", _
        "03 VDO 10Bar", _
        "04 CURTIS", _
        "05 VOLVO-EC", _
        "06 DATCON 10Bar", _
        "07 SGX", _
        "08 SGD", _
        "09 SGH", _
        "10 VDO 5Bar", _
        "11 DATCON 5Bar", _
        "12 DATCON 7Bar", _
        "13 SUZUKI", _
        "14 PRO", _
        "15 保留"}

        ' Traditional Chinese pressure curves, 16 entries in the same order as _Pressure_C. The
        ' curve names from 03 to 14 are the same in all three languages.
        _Pressure_TW = New String() {"00 不使用", _
            "01 自定義電阻曲綫", _
            "02 保留", _
            "03 VDO 10Bar", _
            "04 CURTIS", _
            "05 VOLVO-EC", _
            "06 DATCON 10Bar", _
            "07 SGX", _
            "08 SGD", _
            "09 SGH", _
            "10 VDO 5Bar", _
            "11 DATCON 5Bar", _
            "12 DATCON 7Bar", _
            "13 SUZUKI", _
            "14 PRO", _
            "15 保留"}
        ' English pressure curves, 16 entries in the same order as the two Chinese tables. Entries
        ' marked "-" at 02 and 15 are placeholders.
        _Pressure_E = New String() {"00 Not used", _
            "01 User configured(Resistance)", _
            "02 -", _
            "03 VDO 10Bar", _
            "04 CURTIS", _
            "05 VOLVO-EC", _
            "06 DATCON 10Bar", _
            "07 SGX", _
            "08 SGD", _
            "09 SGH", _
            "10 VDO 5Bar", _
            "11 DATCON 5Bar", _
            "12 DATCON 7Bar", _
            "13 SUZUKI", _
            "14 PRO", _
            "15 -"}

        ' Temperature sensor curve names, 16 entries numbered 00 to 15, with the prefix equal to
        ' the index. 00 is not used, 01 is the user resistance curve, and 02 and 13–15 are
        ' placeholders. This table and the pressure table share names only at 04, 05 and 07–09.
        ' From 10 on they differ: temperature 10 is PT100, 11 SUZUKI and 12 PRO, while pressure 10
        ' is VDO 5Bar and SUZUKI and PRO sit at 13 and 14. The same index therefore picks a
        ' different curve in each table, and the two tables cannot be swapped.
        _Temperature_C = New String() {"00 不使用", _
        "01 自定义电阻曲线", _
        "02 保留", _
        "03 VDO 120", _
        "04 CURTIS", _
        "05 VOLVO-EC", _
        "06 DATCON", _
        "07 SGX", _
        "08 SGD", _
        "09 SGH", _
        "10 PT100", _
        "11 SUZUKI", _
        "12 PRO", _
        "13 保留", _
        "14 保留", _
        "15 保留"}
        ' Traditional Chinese temperature curves, 16 entries in the same order as _Temperature_C,
        ' with placeholders at 02 and 13–15.
        _Temperature_TW = New String() {"00 不使用", _
        "01 自定義電阻曲綫", _
        "02 保留", _
        "03 VDO 120", _
        "04 CURTIS", _
        "05 VOLVO-EC", _
        "06 DATCON", _
        "07 SGX", _
        "08 SGD", _
        "09 SGH", _
        "10 PT100", _
        "11 SUZUKI", _
        "12 PRO", _
        "13 保留", _
        "14 保留", _
        "15 保留"}
        ' English temperature curves, 16 entries in the same order as the two Chinese tables.
        ' Entries marked "-" are placeholders that keep 03–12 at their numbered positions.
        _Temperature_E = New String() {"00 Not used", _
        "01 User configured(Resistance)", _
        "02 -", _
        "03 VDO 120", _
        "04 CURTIS", _
        "05 VOLVO-EC", _
        "06 DATCON", _
        "07 SGX", _
        "08 SGD", _
        "09 SGH", _
        "10 PT100", _
        "11 SUZUKI", _
        "12 PRO", _
        "13 -", _
        "14 -", _
        "15 -"}

        ' Alarm texts for the PLC alarm list, 480 entries at indexes 0 to 479, with no number
        ' prefix, so a position can only be checked by counting. They form four blocks by their
        ' wording: 0–175 are shutdown texts (停机), 176–239 trip-and-stop texts (跳闸停机), 240–303
        ' trip-without-stop texts (跳闸不停机) and 304–479 warning texts (警告). Many texts occur in more
        ' than one block. For example, over-current sits at 9, 176, 240 and 311, and maintenance 1
        ' due at 10, 177, 241 and 316. A text therefore never identifies its index; only the
        ' position tells which block an alarm belongs to. Placeholder entries (保留) hold their
        ' slots so every later entry keeps its index. Removing one shifts everything after it,
        ' including the start of each later block.
        _PLCAlarmStr_C = New String() {"紧急停机报警", _
"超速报警停机", _
"欠速报警停机", _
"速度信号丢失报警", _
"发电过频报警停机", _
"发电欠频停机", _
"发电过压停机", _
"发电欠压停机", _
"起动失败报警", _
"发电过流停机", _
"维护1时间到", _
"ECU报警停机", _
"逆功率报警停机", _
"过功率报警停机", _
"温度高输入报警停机", _
"油压低输入报警停机", _
"ECU通信失败报警停机", _
"保留", _
"保留", _
"发电相序错误报警停机", _
"保留", _
"电流不平衡报警停机", _
"接地故障报警停机", _
"失磁故障报警停机", _
"温度传感器开路", _
"温度高报警停机", _
"保留", _
"保留", _
"油压传感器开路", _
"保留", _
"油压低报警停机", _
"保留", _
"液位传感器开路", _
"保留", _
"保留", _
"保留", _
"可编程传感器1开路", _
"可编程1高报警停机", _
"可编程1低报警停机", _
"保留", _
"可编程传感器2开路", _
"可编程2高报警停机", _
"可编程2低报警停机", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"输入模块1通信失败", _
"输入模块1排气温度高", _
"输入模块1传感器15开路", _
"输入模块1传感器15高", _
"输入模块1传感器15低", _
"输入模块1传感器16开路", _
"输入模块1传感器16高", _
"输入模块1传感器16低", _
"输入模块1传感器17开路", _
"输入模块1传感器17高", _
"输入模块1传感器17低", _
"输入模块1传感器18开路", _
"输入模块1传感器18高", _
"输入模块1传感器18低", _
"输入模块1传感器19开路", _
"输入模块1传感器19高", _
"输入模块1传感器19低", _
"输入模块1传感器20开路", _
"输入模块1传感器20高", _
"输入模块1传感器20低", _
"输入模块1传感器21开路", _
"输入模块1传感器21高", _
"输入模块1传感器21低", _
"输入模块1传感器22开路", _
"输入模块1传感器22高", _
"输入模块1传感器22低", _
"输入模块1传感器23开路", _
"输入模块1传感器23高", _
"输入模块1传感器23低", _
"输入模块1传感器24开路", _
"输入模块1传感器24高", _
"输入模块1传感器24低", _
"输入模块2通信失败", _
"输入模块2排气温度高", _
"输入模块2传感器15开路", _
"输入模块2传感器15高", _
"输入模块2传感器15低", _
"输入模块2传感器16开路", _
"输入模块2传感器16高", _
"输入模块2传感器16低", _
"输入模块2传感器17开路", _
"输入模块2传感器17高", _
"输入模块2传感器17低", _
"输入模块2传感器18开路", _
"输入模块2传感器18高", _
"输入模块2传感器18低", _
"输入模块2传感器19开路", _
"输入模块2传感器19高", _
"输入模块2传感器19低", _
"输入模块2传感器20开路", _
"输入模块2传感器20高", _
"输入模块2传感器20低", _
"输入模块2传感器21开路", _
"输入模块2传感器21高", _
"输入模块2传感器21低", _
"输入模块2传感器22开路", _
"输入模块2传感器22高", _
"输入模块2传感器22低", _
"输入模块2传感器23开路", _
"输入模块2传感器23高", _
"输入模块2传感器23低", _
"输入模块2传感器24开路", _
"输入模块2传感器24高", _
"输入模块2传感器24低", _
"输入口1停机", _
"输入口2停机", _
"输入口3停机", _
"输入口4停机", _
"输入口5停机", _
"输入口6停机", _
"输入口7停机", _
"输入口8停机", _
"保留", _
"保留", _
"保留", _
"保留", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"维护2时间到", _
"维护3时间到", _
"扩展开关输入通信失败", _
"扩展开关输出通信失败", _
"扩展开关输入1", _
"扩展开关输入2", _
"扩展开关输入3", _
"扩展开关输入4", _
"扩展开关输入5", _
"扩展开关输入6", _
"扩展开关输入7", _
"扩展开关输入8", _
"扩展开关输入9", _
"扩展开关输入10", _
"扩展开关输入11", _
"扩展开关输入12", _
"扩展开关输入13", _
"扩展开关输入14", _
"扩展开关输入15", _
"扩展开关输入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"过流跳闸停机", _
"维护1时间到", _
"逆功率跳闸停机", _
"过功率跳闸停机", _
"输入口1跳闸停机", _
"输入口2跳闸停机", _
"输入口3跳闸停机", _
"输入口4跳闸停机", _
"输入口5跳闸停机", _
"输入口6跳闸停机", _
"输入口7跳闸停机", _
"输入口8跳闸停机", _
"保留", _
"保留", _
"扩展开关输入通信失败", _
"扩展开关输出通信失败", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"维护2时间到", _
"维护3时间到", _
"扩展开关输入1", _
"扩展开关输入2", _
"扩展开关输入3", _
"扩展开关输入4", _
"扩展开关输入5", _
"扩展开关输入6", _
"扩展开关输入7", _
"扩展开关输入8", _
"扩展开关输入9", _
"扩展开关输入10", _
"扩展开关输入11", _
"扩展开关输入12", _
"扩展开关输入13", _
"扩展开关输入14", _
"扩展开关输入15", _
"扩展开关输入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"失磁故障跳闸停机", _
"接地故障跳闸停机", _
"电流不平衡跳闸停机", _
"过流跳闸不停机", _
"维护1时间到", _
"逆功率跳闸不停机", _
"过功率跳闸不停机", _
"输入口1跳闸不停机", _
"输入口2跳闸不停机", _
"输入口3跳闸不停机", _
"输入口4跳闸不停机", _
"输入口5跳闸不停机", _
"输入口6跳闸不停机", _
"输入口7跳闸不停机", _
"输入口8跳闸不停机", _
"保留", _
"保留", _
"扩展开关输入通信失败", _
"扩展开关输出通信失败", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"维护2时间到", _
"维护3时间到", _
"扩展开关输入1", _
"扩展开关输入2", _
"扩展开关输入3", _
"扩展开关输入4", _
"扩展开关输入5", _
"扩展开关输入6", _
"扩展开关输入7", _
"扩展开关输入8", _
"扩展开关输入9", _
"扩展开关输入10", _
"扩展开关输入11", _
"扩展开关输入12", _
"扩展开关输入13", _
"扩展开关输入14", _
"扩展开关输入15", _
"扩展开关输入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"失磁故障跳闸不停机", _
"接地故障跳闸不停机", _
"电流不平衡跳闸不停机", _
"保留", _
"超速警告", _
"欠速警告", _
"速度信号丢失警告", _
"发电过频警告", _
"发电欠频警告", _
"发电过压警告", _
"发电欠压警告", _
"发电过流警告", _
"停机失败警告", _
"充电失败警告", _
"电池过压警告", _
"电池欠压警告", _
"维护1时间到", _
"逆功率警告", _
"过功率警告", _
"ECU警告", _
"发电缺相警告 ", _
"发电逆相序警告", _
"保留", _
"电流不平衡警告", _
"接地故障警告", _
"失磁故障警告", _
"市电开关失败警告", _
"发电开关失败警告", _
"温度传感器开路", _
"温度高警告", _
"保留", _
"保留", _
"油压传感器开路", _
"保留", _
"油压低警告", _
"保留", _
"液位传感器开路", _
"保留", _
"液位低警告", _
"保留", _
"可编程传感器1开路", _
"可编程传感器1高", _
"可编程传感器1低", _
"保留", _
"可编程传感器2开路", _
"可编程传感器2高", _
"可编程传感器2低", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"输入模块1通信失败", _
"输入模块1排气温度高", _
"输入模块1传感器15开路", _
"输入模块1传感器15高", _
"输入模块1传感器15低", _
"输入模块1传感器16开路", _
"输入模块1传感器16高", _
"输入模块1传感器16低", _
"输入模块1传感器17开路", _
"输入模块1传感器17高", _
"输入模块1传感器17低", _
"输入模块1传感器18开路", _
"输入模块1传感器18高", _
"输入模块1传感器18低", _
"输入模块1传感器19开路", _
"输入模块1传感器19高", _
"输入模块1传感器19低", _
"输入模块1传感器20开路", _
"输入模块1传感器20高", _
"输入模块1传感器20低", _
"输入模块1传感器21开路", _
"输入模块1传感器21高", _
"输入模块1传感器21低", _
"输入模块1传感器22开路", _
"输入模块1传感器22高", _
"输入模块1传感器22低", _
"输入模块1传感器23开路", _
"输入模块1传感器23高", _
"输入模块1传感器23低", _
"输入模块1传感器24开路", _
"输入模块1传感器24高", _
"输入模块1传感器24低", _
"输入模块2通信失败", _
"输入模块2排气温度高", _
"输入模块2传感器15开路", _
"输入模块2传感器15高", _
"输入模块2传感器15低", _
"输入模块2传感器16开路", _
"输入模块2传感器16高", _
"输入模块2传感器16低", _
"输入模块2传感器17开路", _
"输入模块2传感器17高", _
"输入模块2传感器17低", _
"输入模块2传感器18开路", _
"输入模块2传感器18高", _
"输入模块2传感器18低", _
"输入模块2传感器19开路", _
"输入模块2传感器19高", _
"输入模块2传感器19低", _
"输入模块2传感器20开路", _
"输入模块2传感器20高", _
"输入模块2传感器20低", _
"输入模块2传感器21开路", _
"输入模块2传感器21高", _
"输入模块2传感器21低", _
"输入模块2传感器22开路", _
"输入模块2传感器22高", _
"输入模块2传感器22低", _
"输入模块2传感器23开路", _
"输入模块2传感器23高", _
"输入模块2传感器23低", _
"输入模块2传感器24开路", _
"输入模块2传感器24高", _
"输入模块2传感器24低", _
"GSM通信失败警告", _
"扩展开关输入通信失败", _
"扩展开关输出通信失败", _
"扩展开关输入1", _
"扩展开关输入2", _
"扩展开关输入3", _
"扩展开关输入4", _
"扩展开关输入5", _
"扩展开关输入6", _
"扩展开关输入7", _
"扩展开关输入8", _
"扩展开关输入9", _
"扩展开关输入10", _
"扩展开关输入11", _
"扩展开关输入12", _
"扩展开关输入13", _
"扩展开关输入14", _
"扩展开关输入15", _
"扩展开关输入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"维护2时间到", _
"维护3时间到", _
"保留", _
"输入口1警告", _
"输入口2警告", _
"输入口3警告", _
"输入口4警告", _
"输入口5警告", _
"输入口6警告", _
"输入口7警告", _
"输入口8警告", _
"保留", _
"保留", _
"保留", _
"保留", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20"}
        ' Traditional Chinese alarm texts with the same 480 entries, the same four blocks (0–175,
        ' 176–239, 240–303, 304–479) and the same order as _PLCAlarmStr_C. Any entry added or
        ' removed here must be added or removed at the same index in the other two alarm tables,
        ' or every later index in one language names a different alarm than in the others.
        _PLCAlarmStr_TW = New String() {"緊急停機報警", _
"超速報警停機", _
"欠速報警停機", _
"速度信號丟失報警", _
"發電過頻報警停機", _
"發電欠頻停機", _
"發電過壓停機", _
"發電欠壓停機", _
"起動失敗報警", _
"發電過流停機", _
"維護1時間到", _
"ECU報警停機", _
"逆功率報警停機", _
"過功率報警停機", _
"溫度高輸入報警停機", _
"油壓低輸入報警停機", _
"ECU通信失敗報警停機", _
"保留", _
"保留", _
"發電相序錯誤報警停機", _
"保留", _
"電流不平衡報警停機", _
"接地故障報警停機", _
"失磁故障報警停機", _
"溫度傳感器開路", _
"溫度高報警停機", _
"保留", _
"保留", _
"油壓傳感器開路", _
"保留", _
"油壓低報警停機", _
"保留", _
"液位傳感器開路", _
"保留", _
"保留", _
"保留", _
"可編程傳感器1開路", _
"可編程1高報警停機", _
"可編程1低報警停機", _
"保留", _
"可編程傳感器2開路", _
"可編程2高報警停機", _
"可編程2低報警停機", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"輸入模塊1通信失敗", _
"輸入模塊1排氣溫度高", _
"輸入模塊1傳感器15開路", _
"輸入模塊1傳感器15高", _
"輸入模塊1傳感器15低", _
"輸入模塊1傳感器16開路", _
"輸入模塊1傳感器16高", _
"輸入模塊1傳感器16低", _
"輸入模塊1傳感器17開路", _
"輸入模塊1傳感器17高", _
"輸入模塊1傳感器17低", _
"輸入模塊1傳感器18開路", _
"輸入模塊1傳感器18高", _
"輸入模塊1傳感器18低", _
"輸入模塊1傳感器19開路", _
"輸入模塊1傳感器19高", _
"輸入模塊1傳感器19低", _
"輸入模塊1傳感器20開路", _
"輸入模塊1傳感器20高", _
"輸入模塊1傳感器20低", _
"輸入模塊1傳感器21開路", _
"輸入模塊1傳感器21高", _
"輸入模塊1傳感器21低", _
"輸入模塊1傳感器22開路", _
"輸入模塊1傳感器22高", _
"輸入模塊1傳感器22低", _
"輸入模塊1傳感器23開路", _
"輸入模塊1傳感器23高", _
"輸入模塊1傳感器23低", _
"輸入模塊1傳感器24開路", _
"輸入模塊1傳感器24高", _
"輸入模塊1傳感器24低", _
"輸入模塊2通信失敗", _
"輸入模塊2排氣溫度高", _
"輸入模塊2傳感器15開路", _
"輸入模塊2傳感器15高", _
"輸入模塊2傳感器15低", _
"輸入模塊2傳感器16開路", _
"輸入模塊2傳感器16高", _
"輸入模塊2傳感器16低", _
"輸入模塊2傳感器17開路", _
"輸入模塊2傳感器17高", _
"輸入模塊2傳感器17低", _
"輸入模塊2傳感器18開路", _
"輸入模塊2傳感器18高", _
"輸入模塊2傳感器18低", _
"輸入模塊2傳感器19開路", _
"輸入模塊2傳感器19高", _
"輸入模塊2傳感器19低", _
"輸入模塊2傳感器20開路", _
"輸入模塊2傳感器20高", _
"輸入模塊2傳感器20低", _
"輸入模塊2傳感器21開路", _
"輸入模塊2傳感器21高", _
"輸入模塊2傳感器21低", _
"輸入模塊2傳感器22開路", _
"輸入模塊2傳感器22高", _
"輸入模塊2傳感器22低", _
"輸入模塊2傳感器23開路", _
"輸入模塊2傳感器23高", _
"輸入模塊2傳感器23低", _
"輸入模塊2傳感器24開路", _
"輸入模塊2傳感器24高", _
"輸入模塊2傳感器24低", _
"輸入口1停機", _
"輸入口2停機", _
"輸入口3停機", _
"輸入口4停機", _
"輸入口5停機", _
"輸入口6停機", _
"輸入口7停機", _
"輸入口8停機", _
"保留", _
"保留", _
"保留", _
"保留", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"維護2時間到", _
"維護3時間到", _
"擴展開關輸入通信失敗", _
"擴展開關輸出通信失敗", _
"擴展開關輸入1", _
"擴展開關輸入2", _
"擴展開關輸入3", _
"擴展開關輸入4", _
"擴展開關輸入5", _
"擴展開關輸入6", _
"擴展開關輸入7", _
"擴展開關輸入8", _
"擴展開關輸入9", _
"擴展開關輸入10", _
"擴展開關輸入11", _
"擴展開關輸入12", _
"擴展開關輸入13", _
"擴展開關輸入14", _
"擴展開關輸入15", _
"擴展開關輸入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"過流跳閘停機", _
"維護1時間到", _
"逆功率跳閘停機", _
"過功率跳閘停機", _
"輸入口1跳閘停機", _
"輸入口2跳閘停機", _
"輸入口3跳閘停機", _
"輸入口4跳閘停機", _
"輸入口5跳閘停機", _
"輸入口6跳閘停機", _
"輸入口7跳閘停機", _
"輸入口8跳閘停機", _
"保留", _
"保留", _
"擴展開關輸入通信失敗", _
"擴展開關輸出通信失敗", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"維護2時間到", _
"維護3時間到", _
"擴展開關輸入1", _
"擴展開關輸入2", _
"擴展開關輸入3", _
"擴展開關輸入4", _
"擴展開關輸入5", _
"擴展開關輸入6", _
"擴展開關輸入7", _
"擴展開關輸入8", _
"擴展開關輸入9", _
"擴展開關輸入10", _
"擴展開關輸入11", _
"擴展開關輸入12", _
"擴展開關輸入13", _
"擴展開關輸入14", _
"擴展開關輸入15", _
"擴展開關輸入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"失磁故障跳閘停機", _
"接地故障跳閘停機", _
"電流不平衡跳閘停機", _
"過流跳閘不停機", _
"維護1時間到", _
"逆功率跳閘不停機", _
"過功率跳閘不停機", _
"輸入口1跳閘不停機", _
"輸入口2跳閘不停機", _
"輸入口3跳閘不停機", _
"輸入口4跳閘不停機", _
"輸入口5跳閘不停機", _
"輸入口6跳閘不停機", _
"輸入口7跳閘不停機", _
"輸入口8跳閘不停機", _
"保留", _
"保留", _
"擴展開關輸入通信失敗", _
"擴展開關輸出通信失敗", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20", _
"維護2時間到", _
"維護3時間到", _
"擴展開關輸入1", _
"擴展開關輸入2", _
"擴展開關輸入3", _
"擴展開關輸入4", _
"擴展開關輸入5", _
"擴展開關輸入6", _
"擴展開關輸入7", _
"擴展開關輸入8", _
"擴展開關輸入9", _
"擴展開關輸入10", _
"擴展開關輸入11", _
"擴展開關輸入12", _
"擴展開關輸入13", _
"擴展開關輸入14", _
"擴展開關輸入15", _
"擴展開關輸入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"失磁故障跳閘不停機", _
"接地故障跳閘不停機", _
"電流不平衡跳閘不停機", _
"保留", _
"超速警告", _
"欠速警告", _
"速度信號丟失警告", _
"發電過頻警告", _
"發電欠頻警告", _
"發電過壓警告", _
"發電欠壓警告", _
"發電過流警告", _
"停機失敗警告", _
"充電失敗警告", _
"電池過壓警告", _
"電池欠壓警告", _
"維護1時間到", _
"逆功率警告", _
"過功率警告", _
"ECU警告", _
"發電缺相警告 ", _
"發電逆相序警告", _
"保留", _
"電流不平衡警告", _
"接地故障警告", _
"失磁故障警告", _
"市電開關失敗警告", _
"發電開關失敗警告", _
"溫度傳感器開路", _
"溫度高警告", _
"保留", _
"保留", _
"油壓傳感器開路", _
"保留", _
"油壓低警告", _
"保留", _
"液位傳感器開路", _
"保留", _
"液位低警告", _
"保留", _
"可編程傳感器1開路", _
"可編程傳感器1高", _
"可編程傳感器1低", _
"保留", _
"可編程傳感器2開路", _
"可編程傳感器2高", _
"可編程傳感器2低", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"輸入模塊1通信失敗", _
"輸入模塊1排氣溫度高", _
"輸入模塊1傳感器15開路", _
"輸入模塊1傳感器15高", _
"輸入模塊1傳感器15低", _
"輸入模塊1傳感器16開路", _
"輸入模塊1傳感器16高", _
"輸入模塊1傳感器16低", _
"輸入模塊1傳感器17開路", _
"輸入模塊1傳感器17高", _
"輸入模塊1傳感器17低", _
"輸入模塊1傳感器18開路", _
"輸入模塊1傳感器18高", _
"輸入模塊1傳感器18低", _
"輸入模塊1傳感器19開路", _
"輸入模塊1傳感器19高", _
"輸入模塊1傳感器19低", _
"輸入模塊1傳感器20開路", _
"輸入模塊1傳感器20高", _
"輸入模塊1傳感器20低", _
"輸入模塊1傳感器21開路", _
"輸入模塊1傳感器21高", _
"輸入模塊1傳感器21低", _
"輸入模塊1傳感器22開路", _
"輸入模塊1傳感器22高", _
"輸入模塊1傳感器22低", _
"輸入模塊1傳感器23開路", _
"輸入模塊1傳感器23高", _
"輸入模塊1傳感器23低", _
"輸入模塊1傳感器24開路", _
"輸入模塊1傳感器24高", _
"輸入模塊1傳感器24低", _
"輸入模塊2通信失敗", _
"輸入模塊2排氣溫度高", _
"輸入模塊2傳感器15開路", _
"輸入模塊2傳感器15高", _
"輸入模塊2傳感器15低", _
"輸入模塊2傳感器16開路", _
"輸入模塊2傳感器16高", _
"輸入模塊2傳感器16低", _
"輸入模塊2傳感器17開路", _
"輸入模塊2傳感器17高", _
"輸入模塊2傳感器17低", _
"輸入模塊2傳感器18開路", _
"輸入模塊2傳感器18高", _
"輸入模塊2傳感器18低", _
"輸入模塊2傳感器19開路", _
"輸入模塊2傳感器19高", _
"輸入模塊2傳感器19低", _
"輸入模塊2傳感器20開路", _
"輸入模塊2傳感器20高", _
"輸入模塊2傳感器20低", _
"輸入模塊2傳感器21開路", _
"輸入模塊2傳感器21高", _
"輸入模塊2傳感器21低", _
"輸入模塊2傳感器22開路", _
"輸入模塊2傳感器22高", _
"輸入模塊2傳感器22低", _
"輸入模塊2傳感器23開路", _
"輸入模塊2傳感器23高", _
"輸入模塊2傳感器23低", _
"輸入模塊2傳感器24開路", _
"輸入模塊2傳感器24高", _
"輸入模塊2傳感器24低", _
"GSM通信失敗警告", _
"擴展開關輸入通信失敗", _
"擴展開關輸出通信失敗", _
"擴展開關輸入1", _
"擴展開關輸入2", _
"擴展開關輸入3", _
"擴展開關輸入4", _
"擴展開關輸入5", _
"擴展開關輸入6", _
"擴展開關輸入7", _
"擴展開關輸入8", _
"擴展開關輸入9", _
"擴展開關輸入10", _
"擴展開關輸入11", _
"擴展開關輸入12", _
"擴展開關輸入13", _
"擴展開關輸入14", _
"擴展開關輸入15", _
"擴展開關輸入16", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"保留", _
"維護2時間到", _
"維護3時間到", _
"保留", _
"輸入口1警告", _
"輸入口2警告", _
"輸入口3警告", _
"輸入口4警告", _
"輸入口5警告", _
"輸入口6警告", _
"輸入口7警告", _
"輸入口8警告", _
"保留", _
"保留", _
"保留", _
"保留", _
"PLC功能1", _
"PLC功能2", _
"PLC功能3", _
"PLC功能4", _
"PLC功能5", _
"PLC功能6", _
"PLC功能7", _
"PLC功能8", _
"PLC功能9", _
"PLC功能10", _
"PLC功能11", _
"PLC功能12", _
"PLC功能13", _
"PLC功能14", _
"PLC功能15", _
"PLC功能16", _
"PLC功能17", _
"PLC功能18", _
"PLC功能19", _
"PLC功能20"}
        ' English alarm texts, 480 entries in the same four blocks and order as the two Chinese
        ' tables. Here the block wording is mostly dropped, so even more texts repeat across
        ' blocks: "Over Current" sits at 9, 176, 240 and 311, "Reverse Power" at 178, 242 and 317,
        ' and "Over Frequency" at 4 and 307. Discrete-input trips differ by one word. "Input n ELE
        ' Trip" is at 179 + n in the trip-and-stop block, and "Input n Trip" is at 243 + n in the
        ' trip-without-stop block, so input 1 is at 180 and 244. Placeholders read "Reserved"
        ' here.
        _PLCAlarmStr_E = New String() {"Emergency Stop", _
"Over Speed", _
"Under Speed", _
"Loss of Speed Signal", _
"Over Frequency", _
"Under Frequency", _
"Over Voltage", _
"Under Voltage", _
"Fail to Start", _
"Over Current", _
"Maintenance 1 Due", _
"ECU Shutdown", _
"Reverse Power Shutdown", _
"Over Power Shutdown", _
"Aux High Temp Shutdown", _
"Aux Low OP Shutdown", _
"ECU Com Fail Shutdown", _
"Reserved", _
"Reserved", _
"Gen Phase Seq Wrong", _
"Reserved", _
"Negative Seq Current", _
"Earth Fault", _
"Loss of Excitation", _
"Temp Sensor Open", _
"High Temp Shutdown", _
"Reserved", _
"Reserved", _
"Pressure Sensor Open", _
"Reserved", _
"Low OP Shutdown", _
"Reserved", _
"Level Sensor Open", _
"Reserved", _
"Reserved", _
"Reserved", _
"Flexible Sensor 1 Open", _
"Flexible Sensor 1 High", _
"Flexible Sensor 1 Low", _
"Reserved", _
"Flexible Sensor 2 Open", _
"Flexible Sensor 2 High", _
"Flexible Sensor 2 Low", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"EXP 1 Com Fail", _
"EXP 1 ExhaustTempHigh", _
"EXP 1 Sensor 15 Open", _
"EXP 1 Sensor 15 High", _
"EXP 1 Sensor 15 Low", _
"EXP 1 Sensor 16 Open", _
"EXP 1 Sensor 16 High", _
"EXP 1 Sensor 16 Low", _
"EXP 1 Sensor 17 Open", _
"EXP 1 Sensor 17 High", _
"EXP 1 Sensor 17 Low", _
"EXP 1 Sensor 18 Open", _
"EXP 1 Sensor 18 High", _
"EXP 1 Sensor 18 Low", _
"EXP 1 Sensor 19 Open", _
"EXP 1 Sensor 19 High", _
"EXP 1 Sensor 19 Low", _
"EXP 1 Sensor 20 Open", _
"EXP 1 Sensor 20 High", _
"EXP 1 Sensor 20 Low", _
"EXP 1 Sensor 21 Open", _
"EXP 1 Sensor 21 High", _
"EXP 1 Sensor 21 Low", _
"EXP 1 Sensor 22 Open", _
"EXP 1 Sensor 22 High", _
"EXP 1 Sensor 22 Low", _
"EXP 1 Sensor 23 Open", _
"EXP 1 Sensor 23 High", _
"EXP 1 Sensor 23 Low", _
"EXP 1 Sensor 24 Open", _
"EXP 1 Sensor 24 High", _
"EXP 1 Sensor 24 Low", _
"EXP 2 Com Fail", _
"EXP 2 ExhaustTempHigh", _
"EXP 2 Sensor 15 Open", _
"EXP 2 Sensor 15 High", _
"EXP 2 Sensor 15 Low", _
"EXP 2 Sensor 16 Open", _
"EXP 2 Sensor 16 High", _
"EXP 2 Sensor 16 Low", _
"EXP 2 Sensor 17 Open", _
"EXP 2 Sensor 17 High", _
"EXP 2 Sensor 17 Low", _
"EXP 2 Sensor 18 Open", _
"EXP 2 Sensor 18 High", _
"EXP 2 Sensor 18 Low", _
"EXP 2 Sensor 19 Open", _
"EXP 2 Sensor 19 High", _
"EXP 2 Sensor 19 Low", _
"EXP 2 Sensor 20 Open", _
"EXP 2 Sensor 20 High", _
"EXP 2 Sensor 20 Low", _
"EXP 2 Sensor 21 Open", _
"EXP 2 Sensor 21 High", _
"EXP 2 Sensor 21 Low", _
"EXP 2 Sensor 22 Open", _
"EXP 2 Sensor 22 High", _
"EXP 2 Sensor 22 Low", _
"EXP 2 Sensor 23 Open", _
"EXP 2 Sensor 23 High", _
"EXP 2 Sensor 23 Low", _
"EXP 2 Sensor 24 Open", _
"EXP 2 Sensor 24 High", _
"EXP 2 Sensor 24 Low", _
"Aux Input 1 Shutdown", _
"Aux Input 2 Shutdown", _
"Aux Input 3 Shutdown", _
"Aux Input 4 Shutdown", _
"Aux Input 5 Shutdown", _
"Aux Input 6 Shutdown", _
"Aux Input 7 Shutdown", _
"Aux Input 8 Shutdown", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"PLC Function 1", _
"PLC Function 2", _
"PLC Function 3", _
"PLC Function 4", _
"PLC Function 5", _
"PLC Function 6", _
"PLC Function 7", _
"PLC Function 8", _
"PLC Function 9", _
"PLC Function 10", _
"PLC Function 11", _
"PLC Function 12", _
"PLC Function 13", _
"PLC Function 14", _
"PLC Function 15", _
"PLC Function 16", _
"PLC Function 17", _
"PLC Function 18", _
"PLC Function 19", _
"PLC Function 20", _
"Maintenance 2 Due", _
"Maintenance 3 Due", _
"Exp DI Com Fail", _
"Exp DOUT Com Fail", _
"Exp DI Input 1", _
"Exp DI Input 2", _
"Exp DI Input 3", _
"Exp DI Input 4", _
"Exp DI Input 5", _
"Exp DI Input 6", _
"Exp DI Input 7", _
"Exp DI Input 8", _
"Exp DI Input 9", _
"Exp DI Input 10", _
"Exp DI Input 11", _
"Exp DI Input 12", _
"Exp DI Input 13", _
"Exp DI Input 14", _
"Exp DI Input 15", _
"Exp DI Input 16", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Over Current", _
"Maintenance 1 Due", _
"Reverse Power", _
"Over Power", _
"Input 1 ELE Trip", _
"Input 2 ELE Trip", _
"Input 3 ELE Trip", _
"Input 4 ELE Trip", _
"Input 5 ELE Trip", _
"Input 6 ELE Trip", _
"Input 7 ELE Trip", _
"Input 8 ELE Trip", _
"Reserved", _
"Reserved", _
"Exp DI Com Fail", _
"Exp DOUT Com Fail", _
"PLC Function 1", _
"PLC Function 2", _
"PLC Function 3", _
"PLC Function 4", _
"PLC Function 5", _
"PLC Function 6", _
"PLC Function 7", _
"PLC Function 8", _
"PLC Function 9", _
"PLC Function 10", _
"PLC Function 11", _
"PLC Function 12", _
"PLC Function 13", _
"PLC Function 14", _
"PLC Function 15", _
"PLC Function 16", _
"PLC Function 17", _
"PLC Function 18", _
"PLC Function 19", _
"PLC Function 20", _
"Maintenance 2 Due", _
"Maintenance 3 Due", _
"Exp DI Input 1", _
"Exp DI Input 2", _
"Exp DI Input 3", _
"Exp DI Input 4", _
"Exp DI Input 5", _
"Exp DI Input 6", _
"Exp DI Input 7", _
"Exp DI Input 8", _
"Exp DI Input 9", _
"Exp DI Input 10", _
"Exp DI Input 11", _
"Exp DI Input 12", _
"Exp DI Input 13", _
"Exp DI Input 14", _
"Exp DI Input 15", _
"Exp DI Input 16", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Loss of Excitation", _
"Earth Fault", _
"Negative Seq Current", _
"Over Current", _
"Maintenance 1 Due", _
"Reverse Power", _
"Over Power", _
"Input 1 Trip", _
"Input 2 Trip", _
"Input 3 Trip", _
"Input 4 Trip", _
"Input 5 Trip", _
"Input 6 Trip", _
"Input 7 Trip", _
"Input 8 Trip", _
"Reserved", _
"Reserved", _
"Exp DI Com Fail", _
"Exp DOUT Com Fail", _
"PLC Function 1", _
"PLC Function 2", _
"PLC Function 3", _
"PLC Function 4", _
"PLC Function 5", _
"PLC Function 6", _
"PLC Function 7", _
"PLC Function 8", _
"PLC Function 9", _
"PLC Function 10", _
"PLC Function 11", _
"PLC Function 12", _
"PLC Function 13", _
"PLC Function 14", _
"PLC Function 15", _
"PLC Function 16", _
"PLC Function 17", _
"PLC Function 18", _
"PLC Function 19", _
"PLC Function 20", _
"Maintenance 2 Due", _
"Maintenance 3 Due", _
"Exp DI Input 1", _
"Exp DI Input 2", _
"Exp DI Input 3", _
"Exp DI Input 4", _
"Exp DI Input 5", _
"Exp DI Input 6", _
"Exp DI Input 7", _
"Exp DI Input 8", _
"Exp DI Input 9", _
"Exp DI Input 10", _
"Exp DI Input 11", _
"Exp DI Input 12", _
"Exp DI Input 13", _
"Exp DI Input 14", _
"Exp DI Input 15", _
"Exp DI Input 16", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Loss of Excitation", _
"Earth Fault", _
"Negative Seq Current", _
"Reserved", _
"Over Speed", _
"Under Speed", _
"Loss Of Speed", _
"Over Frequency", _
"Under Frequency", _
"Over Voltage", _
"Under Voltage", _
"Over Current", _
"Fail to Stop", _
"Charge Alt Fail", _
"Battery High Voltage ", _
"Battery Low Voltage", _
"Maintenance 1 Due", _
"Reverse Power", _
"Over Power", _
"ECU Warn", _
"Gen Loss Of Phase", _
"Gen Phase Seq Wrong", _
"Reserved", _
"Negative Seq Current", _
"Earth Fault", _
"Loss of Excitation", _
"Mains Breaker Warn", _
"Gen Breaker Warn", _
"Temp Sensor Open", _
"High Temp Warn", _
"Reserved", _
"Reserved", _
"Pressure Sensor Open", _
"Reserved", _
"Low OP Warn", _
"Reserved", _
"Level Sensor Open", _
"Reserved", _
"Low Level Warn", _
"Reserved", _
"Flexible Sensor 1 Open", _
"Flexible Sensor 1 High", _
"Flexible Sensor 1 Low", _
"Reserved", _
"Flexible Sensor 2 Open", _
"Flexible Sensor 2 High", _
"Flexible Sensor 2 Low", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"EXP 1 Com Fail", _
"EXP 1 ExhaustTempHigh", _
"EXP 1 Sensor 15 Open", _
"EXP 1 Sensor 15 High", _
"EXP 1 Sensor 15 Low", _
"EXP 1 Sensor 16 Open", _
"EXP 1 Sensor 16 High", _
"EXP 1 Sensor 16 Low", _
"EXP 1 Sensor 17 Open", _
"EXP 1 Sensor 17 High", _
"EXP 1 Sensor 17 Low", _
"EXP 1 Sensor 18 Open", _
"EXP 1 Sensor 18 High", _
"EXP 1 Sensor 18 Low", _
"EXP 1 Sensor 19 Open", _
"EXP 1 Sensor 19 High", _
"EXP 1 Sensor 19 Low", _
"EXP 1 Sensor 20 Open", _
"EXP 1 Sensor 20 High", _
"EXP 1 Sensor 20 Low", _
"EXP 1 Sensor 21 Open", _
"EXP 1 Sensor 21 High", _
"EXP 1 Sensor 21 Low", _
"EXP 1 Sensor 22 Open", _
"EXP 1 Sensor 22 High", _
"EXP 1 Sensor 22 Low", _
"EXP 1 Sensor 23 Open", _
"EXP 1 Sensor 23 High", _
"EXP 1 Sensor 23 Low", _
"EXP 1 Sensor 24 Open", _
"EXP 1 Sensor 24 High", _
"EXP 1 Sensor 24 Low", _
"EXP 2 Com Fail", _
"EXP 2 ExhaustTempHigh", _
"EXP 2 Sensor 15 Open", _
"EXP 2 Sensor 15 High", _
"EXP 2 Sensor 15 Low", _
"EXP 2 Sensor 16 Open", _
"EXP 2 Sensor 16 High", _
"EXP 2 Sensor 16 Low", _
"EXP 2 Sensor 17 Open", _
"EXP 2 Sensor 17 High", _
"EXP 2 Sensor 17 Low", _
"EXP 2 Sensor 18 Open", _
"EXP 2 Sensor 18 High", _
"EXP 2 Sensor 18 Low", _
"EXP 2 Sensor 19 Open", _
"EXP 2 Sensor 19 High", _
"EXP 2 Sensor 19 Low", _
"EXP 2 Sensor 20 Open", _
"EXP 2 Sensor 20 High", _
"EXP 2 Sensor 20 Low", _
"EXP 2 Sensor 21 Open", _
"EXP 2 Sensor 21 High", _
"EXP 2 Sensor 21 Low", _
"EXP 2 Sensor 22 Open", _
"EXP 2 Sensor 22 High", _
"EXP 2 Sensor 22 Low", _
"EXP 2 Sensor 23 Open", _
"EXP 2 Sensor 23 High", _
"EXP 2 Sensor 23 Low", _
"EXP 2 Sensor 24 Open", _
"EXP 2 Sensor 24 High", _
"EXP 2 Sensor 24 Low", _
"GSM Com Fail Warn", _
"Exp DI Com Fail", _
"Exp DOUT Com Fail", _
"Exp DI Input 1", _
"Exp DI Input 2", _
"Exp DI Input 3", _
"Exp DI Input 4", _
"Exp DI Input 5", _
"Exp DI Input 6", _
"Exp DI Input 7", _
"Exp DI Input 8", _
"Exp DI Input 9", _
"Exp DI Input 10", _
"Exp DI Input 11", _
"Exp DI Input 12", _
"Exp DI Input 13", _
"Exp DI Input 14", _
"Exp DI Input 15", _
"Exp DI Input 16", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"Maintenance 2 Due", _
"Maintenance 3 Due", _
"Reserved", _
"Aux Input 1 Warn", _
"Aux Input 2 Warn", _
"Aux Input 3 Warn", _
"Aux Input 4 Warn", _
"Aux Input 5 Warn", _
"Aux Input 6 Warn", _
"Aux Input 7 Warn", _
"Aux Input 8 Warn", _
"Reserved", _
"Reserved", _
"Reserved", _
"Reserved", _
"PLC Function 1", _
"PLC Function 2", _
"PLC Function 3", _
"PLC Function 4", _
"PLC Function 5", _
"PLC Function 6", _
"PLC Function 7", _
"PLC Function 8", _
"PLC Function 9", _
"PLC Function 10", _
"PLC Function 11", _
"PLC Function 12", _
"PLC Function 13", _
"PLC Function 14", _
"PLC Function 15", _
"PLC Function 16", _
"PLC Function 17", _
"PLC Function 18", _
"PLC Function 19", _
"PLC Function 20"}
    End Sub
End Class
