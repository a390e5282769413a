''' <summary>
''' Fills the channel names of 250 channels with consecutive six-character runs taken from one of
''' two built-in Chinese character tables, and provides helpers for the voice data held in the radio
''' image. The name filler writes each name into the image through ShowInfoToDat, reads it back with
''' DatToShowInfo into gstrChInfo, and shows that stored value in the frmChannel grid. The starting
''' point in the table comes from the shared group index giSpeechSynZiMo_GroupArr. The voice helpers
''' all work on the shared image gbytMcuFlash or its key table gbytSecretCodeData. One helper adds
''' the key back to a byte read from the radio. Another copies a fixed voice file into the speech
''' area, and the last finds where the variable voice data in that area ends.
''' </summary>
Module modSpeechSynZimo
    ''' <summary>
    ''' Group index that chooses where SpeechSyn_ZiMo_SetChName starts reading the selected table;
    ''' each group moves the start by 250 characters. That function only reads this value or resets
    ''' it to 0 when the start would fall past the end of the table, so another caller must set it.
    ''' </summary>
    Public giSpeechSynZiMo_GroupArr As Integer
    ''' <summary>
    ''' Shorter character table, used when frmAdj4816.radSs_ZiMo_0 is not checked. The rows are
    ''' joined with no separators, so every character is one position for Mid, and six adjacent
    ''' positions make one channel name.
    ''' </summary>
    Public arrgstrSpeechSynHzMenuBuf As String = "和大上地分主年工学法民部度家力里水化理" & _
                                         "小物现实两体业合天日社事平形相新第命" & _
                                         "月公军情者品件长流路图山计手农西队南" & _
                                         "色海口东志思术交联共美采转白花安车万" & _
                                         "达华科张况土广石记研林际商连周委技半" & _
                                         "青劳团市太院江型王格养专状育京火县局" & _
                                         "照红零一二三四五六七八九十百" & _
                                         "欢迎使用请收压扩背光限静噪等级宽窄带" & _
                                         "解省步方差倒自提示优先发切换画面守候" & _
                                         "灯语言按键锁声控扫描率警错误菜单服务" & _
                                         "身份称所属确播名点定位版嵌最后编程时" & _
                                         "间本机息退低高群成员恢复出厂英文扰码" & _
                                         "报号结束池量个取消进入全模式已满充电" & _
                                         "中系统射参亚设置双音多频数字呼叫组指" & _
                                         "向区域关闭打开选择当前信道振动功能"

    ''' <summary>
    ''' Larger character table, used when frmAdj4816.radSs_ZiMo_0 is checked. It is one unbroken run
    ''' of characters, so a channel name is simply the six characters found at the current read
    ''' position.
    ''' </summary>
    Public arrgstrSpeechSynZiMoBuf As String = "一乙二十丁厂七卜八人入儿匕几九刁了刀力乃又三干于亏工" & _
                                        "士才下寸大丈与万上小口巾千乞川亿个夕久么勺凡丸及广亡门丫" & _
                                        "义之尸己已巳弓子卫也女刃飞习叉马乡丰王开井天夫元无云专丐" & _
                                        "扎艺木五支厅不犬太区历歹友尤匹车巨屯戈比互切瓦止少曰日中" & _
                                        "贝冈内水见午牛手气毛壬升夭长仁什片仆化仇币仍仅斤爪反介父" & _
                                        "从仑今凶分乏公仓月氏勿欠风丹匀乌勾凤六文亢方火斗忆计订户" & _
                                        "认冗讥心尺引丑巴孔队办以允予邓劝双书幻玉刊未末示击打巧正" & _
                                        "扑卉扒功扔去甘世艾古节本术可丙左厉右布夯戊龙平灭轧东卡北" & _
                                        "占凸卢业旧帅归旦目且叶甲申叮电号田由只叭史央兄叽叼叫叩叨" & _
                                        "另叹冉皿凹囚四生矢失乍禾丘付仗代仙们仪白仔他斥瓜乎丛令用" & _
                                        "甩印尔乐句匆册卯犯外处冬鸟务包饥主市立冯玄闪兰半汁汇头汉" & _
                                        "宁穴它讨写让礼训议必讯记永司尼民弗弘出辽奶奴召加皮边孕发" & _
                                        "圣对台矛纠母幼丝邦式迂刑戎动扛寺吉扣考托老巩圾执扩扫地场" & _
                                        "扬耳芋共芒亚芝朽朴机权过臣吏再协西压厌戌在百有存而匠夸夺" & _
                                        "灰达列死成夹夷轨邪尧划迈毕至此贞师尘尖劣光当早吁吐吓虫团" & _
                                        "吕同吊吃因吸吗吆屿屹岁帆回则刚网肉年朱先丢廷舌竹迁乔迄伟" & _
                                        "传乒乓休伍伏优臼伐延仲件任伤价伦份华仰仿伙伪自伊血向似后" & _
                                        "行舟全会杀兆企众爷伞创肌肋朵杂危旬旨旭负匈名各多争色壮冲" & _
                                        "妆冰庄庆亦刘齐交衣次产决亥充妄闭问闯羊并关米灯州汗污江汛" & _
                                        "池汝汤忙兴宇守宅字安讲讳军讶许讹论讼农讽设访诀寻那迅尽导" & _
                                        "异弛孙阵阳收阶阴防奸如妇妃好她妈戏羽观欢买红驮纤驯约级纪" & _
                                        "驰纫巡寿弄麦玖玛形进戒吞远违韧运扶抚坛技坏抠扰扼拒找批址" & _
                                        "扯走抄贡汞坝攻赤折抓扳抡扮抢孝坎均抑抛投坟坑抗坊抖护壳志" & _
                                        "块扭声把报拟却抒劫芙芜苇芽花芹芥芬苍芳严芦芯劳克芭苏杆杠" & _
                                        "杜材村杖杏杉巫极李杨求甫匣更束吾豆两酉丽医辰励否还尬歼来" & _
                                        "连轩步卤坚肖旱盯呈时吴助县里呆吱吠呕园旷围呀吨足邮男困吵" & _
                                        "串员呐听吟吩呛吻吹呜吭吧邑吼囤别吮岖岗帐财针钉牡告我乱利" & _
                                        "秃秀私每兵估体何佐佑但伸佃作伯伶佣低你住位伴身皂伺佛囱近" & _
                                        "彻役返余希坐谷妥含邻岔肝肛肚肘肠龟甸免狂犹狈角删条彤卵灸" & _
                                        "岛刨迎饭饮系言冻状亩况床库庇疗吝应这冷庐序辛弃冶忘闰闲间" & _
                                        "闷判兑灶灿灼弟汪沐沛汰沥沙汽沃沦汹泛沧没沟沪沈沉沁怀忧忱" & _
                                        "快完宋宏牢究穷灾良证启评补初社祀识诈诉罕诊词译君灵即层屁" & _
                                        "尿尾迟局改张忌际陆阿陈阻附坠妓妙妖姊妨妒努忍劲矣鸡纬驱纯" & _
                                        "纱纲纳驳纵纷纸纹纺驴纽奉玩环武青责现玫表规抹卦坷坯拓拢拔" & _
                                        "坪拣坦担坤押抽拐拖者拍顶拆拎拥抵拘势抱拄垃拉拦幸拌拧拂拙" & _
                                        "招坡披拨择抬拇拗其取茉苦昔苛若茂苹苗英苟苑苞范直茁茄茎苔" & _
                                        "茅枉林枝杯枢柜枚析板松枪枫构杭杰述枕丧或画卧事刺枣雨卖郁" & _
                                        "矾矿码厕奈奔奇奋态欧殴垄妻轰顷转斩轮软到非叔齿些卓虎虏肾" & _
                                        "贤尚旺具味果昆国哎咕昌呵畅明易咙昂迪典固忠呻咒咋咐呼鸣咏" & _
                                        "呢咄咖岸岩帖罗帜帕岭凯败账贩贬购贮图钓制知迭氛垂牧物乖刮" & _
                                        "秆和季委秉佳侍岳供使例侠侥版侄侦侣侧凭侨佩货侈依卑的迫质" & _
                                        "欣征往爬彼径所舍金刹命肴斧爸采觅受乳贪念贫忿肤肺肢肿胀朋" & _
                                        "股肮肪肥服胁周昏鱼兔狐忽狗狞备饰饱饲变京享庞店夜庙府底疟" & _
                                        "疙疚剂卒郊庚废净盲放刻育氓闸闹郑券卷单炬炒炊炕炎炉沫浅法" & _
                                        "泄沽河沾泪沮油泊沿泡注泣泞泻泌泳泥沸沼波泼泽治怔怯怖性怕" & _
                                        "怜怪怡学宝宗定宠宜审宙官空帘宛实试郎诗肩房诚衬衫视祈话诞" & _
                                        "诡询该详建肃录隶帚屉居届刷屈弧弥弦承孟陋陌孤陕降函限妹姑" & _
                                        "姐姓妮始姆迢驾叁参艰线练组绅细驶织驹终驻绊驼绍绎经贯契贰" & _
                                        "奏春帮玷珍玲珊玻毒型拭挂封持拷拱项垮挎城挟挠政赴赵挡拽哉" & _
                                        "挺括垢拴拾挑垛指垫挣挤拼挖按挥挪拯某甚荆茸革茬荐巷带草茧" & _
                                        "茵茶荒茫荡荣荤荧故胡荫荔南药标栈柑枯柄栋相查柏栅柳柱柿栏" & _
                                        "柠树勃要柬咸威歪研砖厘厚砌砂泵砚砍面耐耍牵鸥残殃轴轻鸦皆" & _
                                        "韭背战点虐临竖省削尝昧盹是盼眨哇哄哑显冒映星昨咧昭畏趴胃" & _
                                        "贵界虹虾蚁思蚂虽品咽骂勋哗咱响哈哆咬咳咪哪哟炭峡罚贱贴贻" & _
                                        "骨幽钙钝钞钟钢钠钥钦钧钩钮卸缸拜看矩毡氢怎牲选适秒香种秋" & _
                                        "科重复竿段便俩贷顺修俏保促俄俐侮俭俗俘信皇泉鬼侵禹侯追俊" & _
                                        "盾待徊衍律很须叙剑逃食盆胚胧胆胜胞胖脉胎勉狭狮独狰狡狱狠" & _
                                        "贸怨急饵饶蚀饺饼峦弯将奖哀亭亮度迹庭疮疯疫疤咨姿亲音帝施" & _
                                        "闺闻闽阀阁差养美姜叛送类迷籽娄前首逆兹总炼炸烁炮炫烂剃洼" & _
                                        "洁洪洒柒浇浊洞测洗活派洽染洛浏济洋洲浑浓津恃恒恢恍恬恤恰" & _
                                        "恼恨举觉宣宦室宫宪突穿窃客诫冠诬语扁袄祖神祝祠误诱诲说诵" & _
                                        "垦退既屋昼屏屎费陡逊眉孩陨除险院娃姥姨姻娇姚娜怒架贺盈勇" & _
                                        "怠癸蚤柔垒绑绒结绕骄绘给绚骆络绝绞骇统耕耘耗耙艳泰秦珠班" & _
                                        "素匿蚕顽盏匪捞栽捕埂捂振载赶起盐捎捍捏埋捉捆捐损袁捌都哲" & _
                                        "逝捡挫换挽挚热恐捣壶捅埃挨耻耿耽聂恭莽莱莲莫莉荷获晋恶莹" & _
                                        "莺真框梆桂桔栖档桐株桥桦栓桃格桩校核样根索哥速逗栗贾酌配" & _
                                        "翅辱唇夏砸砰砾础破原套逐烈殊殉顾轿较顿毙致柴桌虑监紧党逞" & _
                                        "晒眠晓哮唠鸭晃哺晌剔晕蚌畔蚣蚊蚪蚓哨哩圃哭哦恩鸯唤唁哼唧" & _
                                        "啊唉唆罢峭峨峰圆峻贼贿赂赃钱钳钻钾铁铃铅缺氧氨特牺造乘敌" & _
                                        "秤租积秧秩称秘透笔笑笋债借值倚俺倾倒倘俱倡候赁俯倍倦健臭" & _
                                        "射躬息倔徒徐殷舰舱般航途拿耸爹舀爱豺豹颁颂翁胰脆脂胸胳脏" & _
                                        "脐胶脑脓逛狸狼卿逢鸵留鸳皱饿馁凌凄恋桨浆衰衷高郭席准座症" & _
                                        "病疾斋疹疼疲脊效离紊唐瓷资凉站剖竞部旁旅畜阅羞羔瓶拳粉料" & _
                                        "益兼烤烘烦烧烛烟烙递涛浙涝浦酒涉消涡浩海涂浴浮涣涤流润涧" & _
                                        "涕浪浸涨烫涩涌悖悟悄悍悔悯悦害宽家宵宴宾窍窄容宰案请朗诸" & _
                                        "诺读扇诽袜袖袍被祥课冥谁调冤谅谆谈谊剥恳展剧屑弱陵祟陶陷" & _
                                        "陪娱娟恕娥娘通能难预桑绢绣验继骏球琐理琉琅捧堵措描域捺掩" & _
                                        "捷排焉掉捶赦堆推埠掀授捻教掏掐掠掂培接掷控探据掘掺职基聆" & _
                                        "勘聊娶著菱勒黄菲萌萝菌萎菜萄菊菩萍菠萤营乾萧萨菇械彬梦婪" & _
                                        "梗梧梢梅检梳梯桶梭救曹副票酝酗厢戚硅硕奢盔爽聋袭盛匾雪辅" & _
                                        "辆颅虚彪雀堂常眶匙晨睁眯眼悬野啪啦曼晦晚啄啡距趾啃跃略蚯" & _
                                        "蛀蛇唬累鄂唱患啰唾唯啤啥啸崖崎崭逻崔帷崩崇崛婴圈铐铛铝铜" & _
                                        "铭铲银矫甜秸梨犁秽移笨笼笛笙符第敏做袋悠偿偶偎偷您售停偏" & _
                                        "躯兜假衅徘徙得衔盘舶船舵斜盒鸽敛悉欲彩领脚脖脯豚脸脱象够" & _
                                        "逸猜猪猎猫凰猖猛祭馅馆凑减毫烹庶麻庵痊痒痕廊康庸鹿盗章竟" & _
                                        "商族旋望率阎阐着羚盖眷粘粗粒断剪兽焊焕清添鸿淋涯淹渠渐淑" & _
                                        "淌混淮淆渊淫渔淘淳液淤淡淀深涮涵婆梁渗情惜惭悼惧惕惟惊惦" & _
                                        "悴惋惨惯寇寅寄寂宿窒窑密谋谍谎谐袱祷祸谓谚谜逮敢尉屠弹隋" & _
                                        "堕随蛋隅隆隐婚婶婉颇颈绩绪续骑绰绳维绵绷绸综绽绿缀巢琴琳" & _
                                        "琢琼斑替揍款堪塔搭堰揩越趁趋超揽堤提博揭喜彭揣插揪搜煮援" & _
                                        "搀裁搁搓搂搅壹握搔揉斯期欺联葫散惹葬募葛董葡敬葱蒋蒂落韩" & _
                                        "朝辜葵棒棱棋椰植森焚椅椒棵棍椎棉棚棕棺榔椭惠惑逼粟棘酣酥" & _
                                        "厨厦硬硝确硫雁殖裂雄颊雳暂雅翘辈悲紫凿辉敞棠赏掌晴睐暑最" & _
                                        "晰量鼎喷喳晶喇遇喊遏晾景畴践跋跌跑跛遗蛙蛛蜓蜒蛤喝鹃喂喘" & _
                                        "喉喻啼喧嵌幅帽赋赌赎赐赔黑铸铺链销锁锄锅锈锋锌锐甥掰短智" & _
                                        "氮毯氯鹅剩稍程稀税筐等筑策筛筒筏答筋筝傲傅牌堡集焦傍储皓" & _
                                        "皖粤奥街惩御循艇舒逾番释禽腊脾腋腔腕鲁猩猬猾猴惫然馈馋装" & _
                                        "蛮就敦斌痘痢痪痛童竣阔善翔羡普粪尊奠道遂曾焰港滞湖湘渣渤" & _
                                        "渺湿温渴溃溅滑湃渝湾渡游滋渲溉愤慌惰愕愣惶愧愉慨割寒富寓" & _
                                        "窜窝窖窗窘遍雇裕裤裙禅禄谢谣谤谦犀属屡强粥疏隔隙隘媒絮嫂" & _
                                        "媚婿登缅缆缉缎缓缔缕骗编骚缘瑟鹉瑞瑰瑙魂肆摄摸填搏塌鼓摆" & _
                                        "携搬摇搞塘摊聘斟蒜勤靴靶鹊蓝墓幕蓬蓄蒲蓉蒙蒸献椿禁楚楷榄" & _
                                        "想槐榆楼概赖酪酬感碍碘碑碎碰碗碌尴雷零雾雹辐辑输督频龄鉴" & _
                                        "睛睹睦瞄睫睡睬嗜鄙嗦愚暖盟歇暗暇照畸跨跷跳跺跪路跤跟遣蜈" & _
                                        "蜗蛾蜂蜕嗅嗡嗓署置罪罩蜀幌错锚锡锣锤锥锦键锯锰矮辞稚稠颓" & _
                                        "愁筹签简筷毁舅鼠催傻像躲魁衙微愈遥腻腰腥腮腹腺鹏腾腿鲍猿" & _
                                        "颖触解煞雏馍馏酱禀痹廓痴痰廉靖新韵意誊粮数煎塑慈煤煌满漠" & _
                                        "滇源滤滥滔溪溜漓滚溢溯滨溶溺粱滩慎誉塞寞窥窟寝谨褂裸福谬" & _
                                        "群殿辟障媳嫉嫌嫁叠缚缝缠缤剿静碧璃赘熬墙墟嘉摧赫截誓境摘" & _
                                        "摔撇聚慕暮摹蔓蔑蔡蔗蔽蔼熙蔚兢模槛榴榜榨榕歌遭酵酷酿酸碟" & _
                                        "碱碳磁愿需辖辗雌裳颗瞅墅嗽踊蜻蜡蝇蜘蝉嘛嘀赚锹锻镀舞舔稳" & _
                                        "熏箕算箩管箫舆僚僧鼻魄魅貌膜膊膀鲜疑孵馒裹敲豪膏遮腐瘩瘟" & _
                                        "瘦辣彰竭端旗精粹歉弊熄熔煽潇漆漱漂漫滴漾演漏慢慷寨赛寡察" & _
                                        "蜜寥谭肇褐褪谱隧嫩翠熊凳骡缩慧撵撕撒撩趣趟撑撮撬播擒墩撞" & _
                                        "撤增撰聪鞋鞍蕉蕊蔬蕴横槽樱橡樟橄敷豌飘醋醇醉磕磊磅碾震霄" & _
                                        "霉瞒题暴瞎嘻嘶嘲嘹影踢踏踩踪蝶蝴蝠蝎蝌蝗蝙嘿嘱幢墨镇镐镑" & _
                                        "靠稽稻黎稿稼箱篓箭篇僵躺僻德艘膝膛鲤鲫熟摩褒瘪瘤瘫凛颜毅" & _
                                        "糊遵憋潜澎潮潭鲨澳潘澈澜澄懂憔懊憎额翩褥谴鹤憨慰劈履豫缭" & _
                                        "撼擂操擅燕蕾薯薛薇擎薪薄颠翰噩橱橙橘整融瓢醒霍霎辙冀餐嘴" & _
                                        "踱蹄蹂蟆螃器噪鹦赠默黔镜赞穆篮篡篷篱儒邀衡膨雕鲸磨瘾瘸凝" & _
                                        "辨辩糙糖糕燃濒澡激懒憾懈窿壁避缰缴戴擦藉鞠藏藐檬檐檀礁磷" & _
                                        "霜霞瞭瞧瞬瞳瞩瞪曙蹋蹈螺蟋蟀嚎赡穗魏簧簇繁徽爵朦臊鳄癌" & _
                                        "辫赢糟糠燥懦豁臀臂翼骤藕鞭藤覆瞻蹦嚣镰翻鳍鹰瀑襟璧戳孽警" & _
                                        "蘑藻攀曝蹲蹭蹬巅簸簿蟹颤靡癣瓣羹鳖爆疆鬓壤馨耀躁蠕嚼嚷巍" & _
                                        "籍鳞魔糯灌譬蠢霸露霹躏黯髓赣囊镶瓤罐矗乂乜兀弋孑孓幺亓韦" & _
                                        "廿丏卅仄厄仃仉仂兮刈爻卞闩讣尹夬爿毋邗邛艽艿札叵匝丕匜劢" & _
                                        "卟叱叻仨仕仟仡仫仞卮氐犰刍邝邙汀讦讧讪讫尻阡尕弁驭匡耒玎" & _
                                        "玑邢圩圬圭扦圪圳圹扪圮圯芊芍芄芨芑芎芗亘厍夼戍尥乩旯曳岌" & _
                                        "屺凼囡钇缶氘氖牝伎伛伢佤仵伥伧伉伫囟氽汆刖夙旮刎犷犸舛凫" & _
                                        "邬汕汔汐汲汜汊忖忏讴讵祁讷聿艮厾阱阮阪丞妁牟纡纣纥纨玕玙" & _
                                        "抟抔扽圻坂坍坞抃抉芫邯芸芾苈苣芷芮苋芼苌苁芩芪芡芟苄苎苡" & _
                                        "杌杓杞杈忑孛邴邳矶奁豕忒欤轫迓邶忐卣邺旰呋呒呓呔呖呃旸吡" & _
                                        "町虬呗吽吣吲帏歧岈岘岑岚兕囵囫钊钋钌迕氙氚牤佞邱攸佚佝佟" & _
                                        "佗伽彷佘佥孚豸坌肟邸奂劬狄狁鸠邹饨饩饪饫饬亨庑庋疔疖肓闱" & _
                                        "闳闵羌炀沣沅沔沤沌沏沚汩汨沂汾沨汴汶沆沩泐怃怄忡忤忾怅忻" & _
                                        "忪怆忭忸诂诃诅诋诌诏诒孜陇陀陂陉妍妩妪妣妊妗妫妞姒妤邵劭" & _
                                        "刭甬邰纭纰纴纶纾玮玡玭玠玢玥玦盂忝匦坩抨拤拈垆抻劼拃拊坼" & _
                                        "坻坨坭抿坳耶苷苯苤茏苫苜苴苒苘茌苻苓茚茆茑茓茔茕茀苕枥枇" & _
                                        "杪杳枧杵枨枞枋杻杷杼矸砀刳奄瓯殁郏轭郅鸢盱昊昙杲昃咂呸昕" & _
                                        "昀旻昉炅咔畀虮咀呷黾呱呤咚咆咛呶呣呦咝岢岿岬岫帙岣峁刿迥" & _
                                        "岷剀帔峄沓囹罔钍钎钏钒钕钗邾迮牦竺迤佶佬佰侑侉臾岱侗侃侏" & _
                                        "侩佻佾侪佼佯侬帛阜侔徂舠刽郄怂籴瓮戗肼肽肱肫剁迩郇狙狎狍" & _
                                        "狒咎炙枭饯饴冽冼庖疠疝疡兖妾劾炜熰炖炘炝炔泔沭泷泸泱泅泗" & _
                                        "泠泺泖泫泮沱泯泓泾怙怵怦怛怏怍怩怫怿宕穹宓诓诔诖诘戾诙戽" & _
                                        "郓衩祆祎祉祇祊诛诜诟诠诣诤诧诨诩戕孢亟陔妲妯姗帑弩孥驽虱" & _
                                        "迦迨绀绁绂驷驸绉绌驿骀甾珏珐珂珑玳珀顸珉珈拮垭挝垣挞垤赳" & _
                                        "贲垱垌挢郝垧垓挦垠茜荚荑贳荜莒茼茴茱莛荞茯荏荇荃荟荀茗荠" & _
                                        "茭茨垩荥荦荨荩剋荪茹荬柰栉柯柘栊柩枰栌柙枵柚枳柞柝栀柢栎" & _
                                        "枸柈柁枷柽剌酊郦甭砗砘砒斫砭砜奎耷虺殂殇殄殆轱轲轳轶轸虿" & _
                                        "毖觇尜哐眄眍郢眇眊眈禺哂咴曷昴昱昵咦哓哔畎毗呲胄畋畈虼虻" & _
                                        "盅咣哕剐郧咻囿咿哌哙哚咯咩咤哝哏哞峙峣罘帧峒峤峋峥贶钚钛" & _
                                        "钡钣钤钨钫钯氡氟牯郜秕秭竽笈笃俦俨俅俪叟垡牮俣俚皈俑俟逅" & _
                                        "徇徉舢俞郗俎郤爰郛瓴胨胪胛胂胙胍胗胝朐胫鸨匍狨狯飑狩狲訇" & _
                                        "逄昝饷饸饹胤孪娈弈奕庥疬疣疥疭庠竑彦飒闼闾闿阂羑迸籼酋炳" & _
                                        "炻炽炯烀炷烃洱洹洧洌浃浈洇洄洙涎洎洫浍洮洵浒浔浕洳恸恓恹" & _
                                        "恫恺恻恂恪恽宥扃衲衽衿袂祛祜祓祚诮祗祢诰诳鸩昶郡咫弭牁胥" & _
                                        "陛陟娅姮娆姝姣姘姹怼羿炱矜绔骁骅绗绛骈耖挈珥珙顼珰珩珧珣" & _
                                        "珞琤珲敖恚埔埕埘埙埚挹耆耄埒捋贽垸捃盍荸莆莳莴莪莠莓莜莅" & _
                                        "荼莩荽莸荻莘莎莞莨鸪莼栲栳郴桓桡桎桢桤梃栝桕桁桧桅栟桉栩" & _
                                        "逑逋彧鬲豇酐逦厝孬砝砹砺砧砷砟砼砥砣剞砻轼轾辂鸫趸龀鸬虔" & _
                                        "逍眬唛晟眩眙哧哽唔晁晏鸮趵趿畛蚨蚜蚍蚋蚬蚝蚧唢圄唣唏盎唑" & _
                                        "崂崃罡罟峪觊赅钰钲钴钵钹钺钽钼钿铀铂铄铆铈铉铊铋铌铍铎氩" & _
                                        "氤氦毪舐秣秫盉笄笕笊笏笆俸倩俵偌俳俶倬倏恁倭倪俾倜隼隽倌" & _
                                        "倥臬皋郫倨衄颀徕舫釜奚衾胯胱胴胭脍胼朕脒胺鸱玺鸲狷猁狳猃" & _
                                        "狺逖桀袅饽凇栾挛亳疳疴疸疽痈疱痂痉衮凋颃恣旆旄旃阃阄訚阆" & _
                                        "恙粑朔郸烜烨烩烊剡郯烬涑浯涞涟娑涅涠浞涓浥涔浜浠浣浚悚悭" & _
                                        "悝悒悌悛宸窈剜诹冢诼袒袢祯诿谀谂谄谇屐屙陬勐奘牂蚩陲姬娠" & _
                                        "娌娉娲娩娴娣娓婀畚逡绠骊绡骋绥绦绨骎邕鸶彗耜焘舂琏琇麸揶" & _
                                        "埴埯捯掳掴埸埵赧埤捭逵埝堋堍掬鸷掖捽掊堉掸捩掮悫埭埽掇掼" & _
                                        "聃菁萁菘堇萘萋菽菖萜萸萑棻菔菟萏萃菏菹菪菅菀萦菰菡梵梿梏觋" & _
                                        "桴桷梓棁桫棂啬郾匮敕豉鄄酞酚戛硎硭硒硖硗硐硇硌鸸瓠匏厩龚" & _
                                        "殒殓殍赉雩辄堑眭眦啧晡晤眺眵眸圊喏喵啉勖晞唵晗冕啭畦趺啮" & _
                                        "跄蚶蛄蛎蛆蚰蛊圉蚱蛉蛏蚴啁啕唿啐唼唷啖啵啶啷唳啜帻崚崦帼" & _
                                        "崮崤崆赇赈赊铑铒铗铙铟铠铡铢铣铤铧铨铩铪铫铬铮铯铰铱铳铵" & _
                                        "铷氪牾鸹秾逶笺筇笸笪笮笠笥笤笳笾笞偾偃偕偈傀偬偻皑皎鸻徜" & _
                                        "舸舻舴舷龛翎脬脘脲匐猗猡猞猝斛猕馗馃馄鸾孰庹庾痔痍疵翊旌" & _
                                        "旎袤阇阈阉阊阋阍阏羟粝粕敝焐烯焓烽焖烷焗渍渚淇淅淞渎涿淖" & _
                                        "挲淠涸渑淦淝淬涪淙涫渌淄惬悻悱惝惘悸惆惚惇惮窕谌谏扈皲谑" & _
                                        "裆袷裉谒谔谕谖谗谙谛谝逯郿隈粜隍隗婧婊婕娼婢婵胬袈翌恿欸" & _
                                        "绫骐绮绯绱骒绲骓绶绺绻绾骖缁耠琫琵琶琪瑛琦琥琨靓琰琮琯琬" & _
                                        "琛琚辇鼋揳堞搽揸揠堙趄揖颉塄揿耋揄蛩蛰塆摒揆掾聒葑葚靰靸" & _
                                        "葳葺葸萼葆葩葶蒌萱戟葭楮棼椟棹椤棰赍椋椁椪棣椐鹁覃酤酢酡" & _
                                        "鹂厥殚殛雯雱辊辋椠辍辎斐睄睑睇睃戢喋嗒喃喱喹晷喈跖跗跞跚" & _
                                        "跎跏跆蛱蛲蛭蛳蛐蛔蛞蛴蛟蛘喁喟啾嗖喑嗟喽嗞喀喔喙嵘嵖崴遄" & _
                                        "詈嵎崽嵬嵛嵯嵝嵫幄嵋铻铼铿锃锂锆锇锉锏锑锒锔锕掣矬氰毳毽" & _
                                        "犊犄犋鹄犍嵇黍稃稂筚筵筌傣傈舄牍傥傧遑傩遁徨媭畲弑颌翕釉" & _
                                        "鹆舜貂腈腌腓腆腴腑腚腱鱿鲀鲂颍猢猹猥飓觞觚猱颎飧馇馊亵脔" & _
                                        "裒痣痨痦痞痤痫痧赓竦瓿啻颏鹇阑阒阕粞遒孳焯焜焙焱鹈湛渫湮" & _
                                        "湎湜渭湍湫溲湟溆湲湔湉渥湄滁愠惺愦惴愀愎愔喾寐谟扉裢裎裥" & _
                                        "祾祺谠幂谡谥谧遐孱弼巽骘媪媛婷巯翚皴婺骛缂缃缄彘缇缈缌缑" & _
                                        "缒缗飨耢瑚瑁瑜瑗瑄瑕遨骜韫髡塬鄢趔趑摅摁蜇搋搪搐搛搠摈彀" & _
                                        "搦搡蓁戡蓍鄞靳蓐蓦鹋蒽蓓蓖蓊蒯蓟蓑蒿蒺蓠蒟蒡蒹蒴蒗蓥颐" & _
                                        "楔楠楂楝楫楸椴槌楯皙榈槎榉楦楣楹椽裘剽甄酮酰酯酩蜃碛碓硼" & _
                                        "碉碚碇碜鹌辏龃龅訾粲虞睚嗪韪嗷嗉睨睢雎睥嘟嗑嗫嗬嗔嗝戥嗄" & _
                                        "煦暄遢暌跬跶跸跐跣跹跻蛸蜊蜍蜉蜣畹蛹嗣嗯嗥嗲嗳嗌嗨嗐嗤" & _
                                        "嗵罨嵊嵩嵴骰锗锛锜锝锞锟锢锨锩锭锱雉氲犏歃稞稗稔筠筢筮筲" & _
                                        "筱牒煲敫徭愆艄觎毹貊貅貉颔腠腩腼腭腧塍媵詹鲅鲆鲇鲈稣鲋鲐" & _
                                        "肄鹐飕觥遛馐鹑亶瘃痱痼痿瘐瘁瘆麂裔歆旒雍阖阗阙羧豢粳猷煳" & _
                                        "煜煨煅煊煸煺滟溱溘漭滢溥溧溽裟溻溷滗滫溴滏滃滦溏滂滓溟滪" & _
                                        "愫慑慄慊鲎骞窦窠窣裱褚裨裾裰禊谩谪媾嫫媲嫒嫔媸缙缜缛辔骝" & _
                                        "缟缡缢缣骟耥璈瑶瑭獒觏慝嫠韬叆髦摽墁撂摞撄翥踅摭墉墒榖轂" & _
                                        "綦蔫蔷靺靼鞅靿甍蔸蔟蔺戬蕖蔻蓿斡鹕蓼榛榧榻榫榭槔榱槁槟槠" & _
                                        "榷僰酽酶酹厮碡碴碣碲磋臧豨殡霆霁辕蜚裴翡龇龈睿睽嘞嘈嘌嘁" & _
                                        "嘎暧暝踌踉蜞蜥蜮蝈蜴蜱蜩蜷蜿螂蜢嘘嘡鹗嘣嘤嘚嗾嘧罴罱幔嶂" & _
                                        "幛赙罂骷骶鹘锲锴锶锷锸锵镁镂犒箐箦箧箍箸箬箅箪箔箜箢箓毓" & _
                                        "僖儆僳僭劁僮魃魆睾艋鄱膈膑鲑鲔鲚鲛鲟獐觫雒夤馑銮塾麽瘌瘊" & _
                                        "瘘瘙廖韶旖膂阚鄯鲞粼粽糁槊鹚熘熥潢漤漕滹漯漶潋潴漪漉漳漩" & _
                                        "澉潍慵搴窨寤綮谮褡褙褓褛褊谯谰谲暨屣鹛嫣嫱嫖嫦嫚嫘嫡鼐翟" & _
                                        "瞀鹜骠缥缦缧缨骢缪缫耦耧瑾璜璀璎璁璋璇奭髯髫撷撅赭撸鋆撙" & _
                                        "撺墀聩觐鞑蕙鞒蕈蕨蕤蕞蕺瞢蕃蕲赜槿樯槭樗樘樊槲醌醅靥魇餍" & _
                                        "磔磙霈辘龉龊觑瞌瞋瞑嘭噎噶颙暹噘踔踝踟踒踬踮踯踺踞蝽蝾蝻" & _
                                        "蝰蝮螋蝓蝣蝼噗嘬颚噍噢噙噜噌噔颛幞幡嶙嶝骺骼骸镊镉镌镍镏" & _
                                        "镒镓镔稷箴篑篁篌篆牖儋徵磐虢鹞膘滕鲠鲡鲢鲣鲥鲧鲩獗獠觯馓" & _
                                        "馔麾廛瘛瘼瘢瘠齑羯羰遴糌糍糅熜熵熠澍澌潸潦潲鋈潟潼潽潺憬" & _
                                        "憧寮窳谳褴褟褫谵熨屦嬉勰戮蝥缬缮缯骣畿耩耨耪璞璟靛璠璘聱" & _
                                        "螯髻髭髹擀熹甏擞縠磬颞蕻鞘颟薤薨檠薏薮薜薅樾橛橇樵檎橹樽" & _
                                        "樨橼墼橐翮醛醐醍醚磺磲赝飙殪霖霏霓錾辚臻遽氅瞟瞠瞰嚄嚆噤" & _
                                        "暾蹀踹踵踽蹉蹁螨蟒螈螅螭螠螟噱噬噫噻噼罹圜镖镗镘镚镛镝镞" & _
                                        "镠氇氆憩穑篝篥篦篪篙盥劓翱魉魈徼歙膳膦膙鲮鲱鲲鲳鲴鲵鲷鲻" & _
                                        "獴獭獬邂鹧廨赟瘰廪瘿瘵瘴癃瘳斓麇麈嬴壅羲糗瞥甑燎燠燔燧濑" & _
                                        "濉潞澧澹澥澶濂褰寰窸褶禧嬖犟隰嬗颡缱缲缳璨璩璐璪螫擤壕觳" & _
                                        "罄擢薹鞡鞬薷薰藓藁檄檩懋醢翳礅磴鹩龋龌豳壑黻嚏嚅蹑蹒蹊蟥" & _
                                        "螬螵疃螳蟑嚓羁罽罾嶷黜黝髁髀镡镢镣镦镧镩镪镫罅黏簌篾篼簖" & _
                                        "簋鼢黛儡鹪鼾皤魍龠繇貘邈貔臌膻臆臃鲼鲽鳀鳃鳅鳇鳊螽燮鹫襄" & _
                                        "糜縻膺癍麋懑濡濮濞濠濯蹇謇邃襁檗擘孺隳嬷蟊鹬鍪鏊鳌鬈鬃瞽" & _
                                        "鞯鞨鞫鞧鞣藜藠藩醪蹙礓燹餮瞿曛颢曜躇蹚鹭蟛蟪蟠蟮鹮黠黟髅" & _
                                        "髂镬镭镯馥簟簪鼬雠艟鳎鳏鳐癞癔癜癖糨蹩鎏懵彝邋鬏攉攒鞲鞴" & _
                                        "藿蘧蘅麓醮醯酃霪霭霨黼嚯蹰蹶蹽蹼蹴蹾蹿蠖蠓蟾蠊黢髋髌镲籀" & _
                                        "籁齁魑艨鳓鳔鳕鳗鳙麒鏖羸瀚瀣瀛襦谶襞骥缵瓒攘蘩蘖醴霰酆矍" & _
                                        "曦躅鼍巉黩黥黪镳镴黧纂璺鼯臜鳜鳝鳟獾孀骧瓘鼙醺礴颦曩鳢癫" & _
                                        "麝夔爝灏禳鐾羼蠡耱懿蘸鹳霾氍饕躐髑镵穰饔鬻鬟趱攫攥颧躜鼹" & _
                                        "癯麟蠲蠹躞衢鑫灞襻纛鬣攮囔馕戆爨齉亍彳邒卬殳毌邘戋圢氕伋" & _
                                        "仝氿汈氾忉宄訏讱玐扞圲圫芏芃朳朸邨吒吖屼屾辿钆仳伣伈癿甪" & _
                                        "邠犴冱邡闫闬澫汋讻詝孖紃纩玗玒玔玓玘玚塸坜坉埨坋扺毐芰芣" & _
                                        "苊苉芘芴芠艹为芤杕杙杄杋杧杩尪尨轪軏坒芈旴旵呙岍岠岜呇冏" & _
                                        "觃岙伾伭佖佁肜飏狃疕闶汧汫沄漙沘浿汭沕沇忮忳忺諓祃诇邲诎" & _
                                        "诐屃彄岊阽阼妌妧媁妘姂纮驲馼纻紞駃纼玤玞珼瑽玪玱玟邽邿坫" & _
                                        "坥坰坬坽弆耵苼茋苧苾苠枅枘枍厔矼矻匼軝暐晛旿昇昄昒昈甽咉" & _
                                        "咇咍岵岽岨岞峂囷釴钐钔钖牥佴垈侁侹佸佺隹侂佽侘郈郐郃攽肭" & _
                                        "肸肷狉狝颹饳忞於並炌炆泙沺泂泜泃泇怊峃穸祋詷詪鄩鸤弢弨陑" & _
                                        "隑陎隮卺乸妭妰姈嬣妼娙迳叕駓驵駉驺绋绐砉耔玵玶瓐珇珅珃瓅" & _
                                        "玽珋玸玹珌玿韨垚垯垙垲埏垍耇垎垴垟垞挓垏拶荖荁荙荛茈茽荄" & _
                                        "茺蔄荓茳茛荭柷柃柊枹栐柖郙郚剅迺厖砆砑砄耏奓轵轷轹轺昺睍" & _
                                        "昽盷咡咺昳昣哒昤昫昡咥昪虷虸哃峘峏峛山曲峗峧帡钘鈇鍏钜鋹" & _
                                        "釿錀钪钬钭矧秬俫舁俜俙俍垕衎舣弇侴鸧胠胈胩胣朏飐訄饻庤疢" & _
                                        "炣炟洭洘洓洏洿泚浉洸洑洢洈洚洺洨浐洴洣恔宬窀扂謰袆祏祐祕" & _
                                        "叚陧陞娀姞姱娍姯嬅姤姶姽枲绖骃絪駪綎綖彖骉恝珪珬珛珹玼珖" & _
                                        "珚勣珽珦珘珨珫珒璕珢珕珝埗垾垺埆垿埌埇莰茝鄀莶莝莙栻桠梜" & _
                                        "桄梠栴梴栒栘酎酏頍砵砠砫砬硁恧翃郪辀辁牙合剕赀哢晅晊唝哳" & _
                                        "哱冔晔晐晖畖蚄蚆鄳帱崁峬峿輋崄帨崀赆鉥钷鑪鉮鉊鉧眚甡笫倻" & _
                                        "倴脩倮倕倞僤倓倧衃虒舭舯舥瓞鬯鸰脎朓胲虓鱽狴峱狻眢餗勍痄" & _
                                        "疰痃竘羖羓桊敉烠烔烶烻烅烑燖涍浡浬涄涢涐浰浟浛浼浲浵浫涘" & _
                                        "悈悃悢礐宧窅窊窎扅扆袪袗袯祧隺堲疍陴烝娪娏婡嬐砮哿翀翂剟" & _
                                        "駼絺绤骍綄駺琎珸珵琄琈琀琂珶珺嫢掭堎堐埼掎埫堌晢墠掞埪壸" & _
                                        "聍菝萚菥莿勚萆菂菍菼萣菉梼梽桲梾桯梣梌桹敔厣硔硙硃硚硊硍勔" & _
                                        "龁祡砦逴唪晘翈晙畤頔趼跂蛃蚲蝀蚺啴崧崟崞崒崌崡铏銈鉷铕鐽" & _
                                        "铖铘铚铞铥铦铴牻牿稆笱笣笯偡鸺偭偲偁鄅偓徛衒舳舲鸼悆鄃瓻" & _
                                        "脶脞脟鱾猇猊猄觖鄮庱庼庳痓竫堃羝羕燽焆烿烺焌渶淏漍淟淜淴淯" & _
                                        "湴涴璗惛惔悰惙寁逭諲諴袼裈祲諟謏谞艴弸弶隤隃嫧婞娵婼媖婳婍" & _
                                        "婌婋婫婩婇婤婘婠娽娺綪綝騑騊绹綡綧骕騄絜珷瓄琲琡琟琗琔琭堾" & _
                                        "堼揕堧喆揾堨塅堠絷塿堟葜惎萳葙靬葴蒇蒈鄚蒉蓇萩蒐葰葎葹鄑" & _
                                        "蒎葖蒄萹棤棽棫椓椢椑櫍鹀椆棓棬棪椀楗盚鵏甦酦觌奡皕硪欹詟" & _
                                        "輗辌棐龂齘黹牚睎瞷晫晪晱蛑畯斝喤崶嵁嵽崾嵅崿嵚翙岂页圌圐" & _
                                        "赑淼赒铹铽鋗锊锍锎鋐锓犇颋稌筀筘筜筥筅傃傉翛傒傕舾畬殽頫" & _
                                        "脿腘腙腒頠魪鲃猰鵟猯馉凓鄗廞廋廆鄌粢遆旐闉焞燀欻溚溁湝渱" & _
                                        "渰湓渟湙溠渼溇湣湑溞愐愃敩甯棨扊裣祼隞婻媙媔媆媞媓媂媄媥" & _
                                        "媃毵矞騞騠缊缐骙瑃瑓瑅瑆瑖瑝瑔瑀瑳瑏瑂嶅瑈瑑遘髢塥堽赪摛" & _
                                        "塝搒搌蒱蒨蓏蔀蓢蓂蒻蓣椹楪榃榅楒楞楩榇椸楙歅醲碃碏肯碈硿鄠" & _
                                        "辒輶輮龆觜暕鹍噁暅跱蜐蜎嵲赗骱锖錤锘锳锧錋锪錞锫锬稑稙篢" & _
                                        "筻筼筶筤傺鹎僇艅艉谼貆腽腨腯鲉鲊鲌鮈鮀鲏雊猺飔觟馌裛廒瘀" & _
                                        "瘅鄘鹒鄜麀鄣阘闑煁爃煃煴煋煟煓滠溍溹滆滉溦溵漷滧滘滍愭慥" & _
                                        "慆塱襀裼禋禔禘禒谫鹔頵愍嫃嫄媱戤勠戣騵騱耤瑧璊瑨瑱璼瑷瑢" & _
                                        "斠摏墈墐墘摴銎墚撖土翏靽鞁蔌蔈蓰蔹蔊嘏榰榑槚槜榍樋疐鶠酺" & _
                                        "酾酲酴碶石览碨碹碥劂鮆夥瞍鹖跽蜾幖嶍圙锺锼锽鍭锾锿镃镄镅" & _
                                        "馝箨箖劄僬僦僔躴僎槃賸鲒鲕鰤鲖鲘鲙鮡鮠夐獍飗鸑凘廑廙瘗瘥" & _
                                        "瘕鄫熇漹潆潩漼漴漈漋漻慬窬窭譓褕禛禚隩嫤嫕嫭嫜嫪縯麹璆漦叇" & _
                                        "墣墦墡劐薁蕰蔃鼒槱鹝磏磉殣慭霅暳暵暲暶曏踦踣蝘蝲蝤噇噂噀罶" & _
                                        "嶲嶓嶟嶒镆镈镋镎鎓镕稹篊儇皞皛艎艏鹟鲦鲪鲬橥觭鹠鹡糇糈翦" & _
                                        "鹢鹣熛潖潵澛瑬潾潏憭憕鶱戭褯禤譞嫽嬁遹驎璥瓓璲璒憙擐鄹薳" & _
                                        "鞔黇蘋蕗薐薢蕹橞橑橦醑瑿觱磡磜豮齮齯鹾虤暿曔暻曌曈蹅踶螗" & _
                                        "疁幪巘嶦鏏馞穄篚篯簉鼽衠盦螣縢鲭鲯鲰鲺鲹饘亸癀瘭鷟羱糒燋" & _
                                        "熻燊燚燏濩濛濋澪澽澴澭澼憷憺懔黉嬛嬚鹨翯繶璱瓁璬璮髽擿盩" & _
                                        "薿薸檑櫆檞醨繄磹磻瞫瞵蹐蟏镤鐇镥镨鏻鐩鐍矰穙穜穟簕簃簏儦" & _
                                        "魋斶艚鷭谿臁鯻鲾鰊鳁鳂鳈鳉獯馘襕襚鱀螱甓嬬嬥纁瓀瓋瓍璻釐鬶" & _
                                        "爇鞳鞮虉藟藦藨鹲檽檫黡礞礌蹢蹜蟫嚚髃镮镱酂馧簠簝簰鼫鼩皦" & _
                                        "臑鳑鳒鹱鹯癗旞翷冁瀔瀍瀌襜纆瓃嚭酄鬷醭蹯蠋翾鳘儳儴鼗鰶鳚" & _
                                        "鳛麑麖蠃爅彟嬿瓌鬒蘶蘘欂醵颥甗巇酅髎犨鱚黁爔瀱瀹瀼瀵襫孅" & _
                                        "驩骦纕耰瓖鬘趯礳齼罍鼱鳠鳡爟爚爙灈韂糵蘼礵鹴躔皭龢鳤亹籥" & _
                                        "鼷鱲玃醾齇觿"

    ''' <summary>
    ''' Gives channels 0 to 249 six-character names read from the selected table, starting at the
    ''' position set by the group index. Each name goes through the image and back, so the grid
    ''' shows what the image holds after ShowInfoToDat has written it. The function returns True on
    ''' every path.
    ''' </summary>
    Function SpeechSyn_ZiMo_SetChName() As Boolean

        ' After the search loop below, i is the ChName column index. It is used both as the second
        ' index of gstrChInfo and as the column of dgvChInfo, so the config list must contain
        ' "ChName".
        Dim i As Integer
        Dim j, lgTempAddr As Integer
        Dim k As Integer
        ' Base address of the channel records in the image. Each channel's name field lies at a
        ' fixed offset inside its record, counted from here.
        Dim startAddr As Integer = giCHINFO_ADDR_START
        Dim strZiMoTabe As String
        ' Finds the column position of "ChName". Exit For keeps i at the matching index. If there
        ' is no match, the loop leaves i equal to Count.
        For i = 0 To gstrGridChInfoCfgDef.Count - 1
            If gstrGridChInfoCfgDef(i) = "ChName" Then
                Exit For
            End If
        Next
        ' The radio button picks the table. Both tables are read the same way below, so only the
        ' characters that come out differ.
        If (frmAdj4816.radSs_ZiMo_0.Checked = True) Then
            strZiMoTabe = arrgstrSpeechSynZiMoBuf

        Else
            strZiMoTabe = arrgstrSpeechSynHzMenuBuf
        End If

        ' Mid is 1-based, hence the +1. For example, group 2 starts at character 2*250+1 = 501.
        ' Channel j then reads characters 501+6j through 506+6j, because the position moves six
        ' per channel.
        lgTempAddr = giSpeechSynZiMo_GroupArr * 250 * 1 + 1
        ' A start at or past the table's length would give only empty names, so the group index
        ' wraps to 0 and reading restarts at the first character. Only the start is checked. If
        ' the table ends partway through the 250 channels, Mid returns shorter or empty strings
        ' for the channels after that point.
        If lgTempAddr >= Len(strZiMoTabe) Then
            giSpeechSynZiMo_GroupArr = 0
            lgTempAddr = 1
        End If
        ' Channel count is fixed at 250, the same number used as the group step above.
        For j = 0 To 249
            ' The six single-character Mid calls form the name. The target address is record j at
            ' &H20 (32) bytes per channel, plus &H14 (20) for the name field. For example, j = 3
            ' gives 3*32+20 = 116 bytes past startAddr. The 12 and 96 are passed through to
            ' ShowInfoToDat as given.
            ShowInfoToDat(Mid(strZiMoTabe, lgTempAddr + 0, 1) + _
                          Mid(strZiMoTabe, lgTempAddr + 1, 1) + _
                          Mid(strZiMoTabe, lgTempAddr + 2, 1) + _
                          Mid(strZiMoTabe, lgTempAddr + 3, 1) + _
                          Mid(strZiMoTabe, lgTempAddr + 4, 1) + _
                          Mid(strZiMoTabe, lgTempAddr + 5, 1), _
                          (j) * &H20 + &H14 + startAddr, 12, 96)
            ' Reads the name back from the same address with the same 12, so gstrChInfo holds the
            ' value as stored in the image, not the raw six characters.
            gstrChInfo(j, i) = DatToShowInfo((j) * &H20 + &H14 + startAddr, 12)

            ' The grid is indexed (column, row), so the ChName column i and channel row j swap
            ' order compared with gstrChInfo(j, i).
            frmChannel.dgvChInfo.Item(i, j).Value = gstrChInfo(j, i)
            ' Moves to the next six-character run so that consecutive channels get adjacent,
            ' non-overlapping names within one call.
            lgTempAddr = lgTempAddr + 6
        Next
        ' No failure path exists here. A missing ChName column or a short table does not change
        ' the return value.
        Return True

    End Function

    ''' <summary>
    ''' Gives back the image value of a voice byte read from the radio. Inside the speech area
    ''' WriteFlash takes gbytSecretCodeData(address Mod 256) off every byte before sending, so the
    ''' radio holds that difference; adding the same key back restores the byte. For example, a
    ''' read &amp;H10 at an address whose key is &amp;HF5 gives &amp;H05.
    ''' </summary>
    Function SpeechSyn_AnDatDec(ByVal bytAnDat As Byte, ByVal iAddr As Integer) As Byte
        ' The byte is widened to Integer before the key is added, because the sum can reach 510,
        ' which does not fit in a Byte. Mod 256 then wraps it back into 0..255 for CByte. Taking
        ' iAddr Mod 256 means the key pattern repeats every 256 addresses.
        Return CByte((CInt(bytAnDat) + gbytSecretCodeData(iAddr Mod 256)) Mod 256)
    End Function

    ''' <summary>
    ''' Opens the fixed voice file of voice chip strModel and puts its bytes into the image from
    ''' giADDR_FIR_SP_FIXED_CODE_ADDR on, the layout WriteAnVoice then reads: fixed voice code, the
    ''' start/end table ending with the 16-byte chip sort block, and the fixed voice data. A file
    ''' longer than the speech area (up to giADDR_LAST_SP_DAT_W25Q32_ADDR) is cut. A missing or
    ''' unreadable file leaves the image unchanged and returns False.
    ''' </summary>
    Function SpeechSyn_Fixed_OpenBinFile(ByVal strModel As String, ByVal strFilePath As String) As Boolean
        Dim i As Integer
        Dim bytFileDat() As Byte

        ' Any exception after this point, for example from ReadAllBytes on a locked or unreadable
        ' file, jumps to Err_. That path reports the error and returns False.
        On Error GoTo Err_

        ' The missing-file message includes both the chip model and the full path, so the user can
        ' tell which chip's file was not found.
        If My.Computer.FileSystem.FileExists(strFilePath) = False Then
            HintComProcess("语音片" & strModel & ":固定语音文件不存在! " & strFilePath)
            Return False
        End If
        ' The whole file is read into memory at once. Its length alone decides how many bytes the
        ' loop below tries to copy.
        bytFileDat = My.Computer.FileSystem.ReadAllBytes(strFilePath)

        ' Copies byte i of the file to the fixed-code start address plus i. Image bytes past the
        ' end of a short file are left as they were, because the copy does not clear the rest of
        ' the speech area.
        For i = 0 To bytFileDat.Count - 1
            ' The last speech address is inclusive. A byte whose target equals
            ' giADDR_LAST_SP_DAT_W25Q32_ADDR is still copied, and the first byte beyond it ends
            ' the copy.
            If (giADDR_FIR_SP_FIXED_CODE_ADDR + i > giADDR_LAST_SP_DAT_W25Q32_ADDR) Then
                Exit For
            End If
            gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + i) = bytFileDat(i)
        Next
        ' Reported after the copy, including when the file was cut at the end of the speech area.
        ' The message does not say whether any bytes were dropped.
        HintComProcess("语音片" & strModel & ":已打开固定语音文件 " & strFilePath)

        Return True
' Reached only through On Error. ShowErr names this module and function, and False tells the
' caller the image may hold a partial copy.
Err_:
        ShowErr("modSpeechSynZimo->SpeechSyn_Fixed_OpenBinFile")
        Return False
    End Function

    ''' <summary>
    ''' End address of the variable voice data of the voice library in the image, for the voice chip
    ''' iChipId0/iChipId1 that WriteAnVoice has already checked. The library's code tables say nothing
    ''' of their own length, so the end is where the image's variable data area stops holding data:
    ''' its last byte that is not the erased &HFF. An empty area gives its first address, and then no
    ''' variable voice is written.
    ''' </summary>
    Public Function SpeechSyn_VoiceChipSort(ByVal iChipId0 As Integer, ByVal iChipId1 As Integer) As Integer
        Dim i As Integer

        ' Scans backward from the last speech address, so the first byte found that is not &HFF is
        ' the highest used address. The loop stops at the first variable-data address plus 1, so
        ' the first address itself is never tested.
        For i = giADDR_LAST_SP_DAT_W25Q32_ADDR To giADDR_FIR_SP_VAR_DAT_ADDR + 1 Step -1
            ' A trailing data byte that really equals &HFF cannot be told apart from erased flash,
            ' so the end found here can be short by such bytes. For example, data ending at
            ' base+&H1234 followed only by &HFF returns base+&H1234.
            If gbytMcuFlash(i) <> &HFF Then
                Return i
            End If
        Next
        ' Reached when every byte from the first variable-data address plus 1 up to the last
        ' speech address is &HFF. The first address is returned whatever byte it holds.
        Return giADDR_FIR_SP_VAR_DAT_ADDR
    End Function

End Module
