Imports Newtonsoft.Json.Linq

''' <summary>
''' The game's tables, read from GameData.json beside the program, and the names of the units of
''' the save it is made for. Each dictionary keeps the order of its table, which the lists of the
''' editors follow, so a list position and the key at that position belong together.
''' </summary>
Public Class SysInfo
    Public ReadOnly Property IDAllItemInfo As New List(Of Dictionary(Of Integer, String))
    Public ReadOnly Property IDSpecialItemInfo As Dictionary(Of Integer, Integer)
    Public ReadOnly Property IDRingSizeInfo As Dictionary(Of Integer, Integer)
    Public ReadOnly Property IDLuckList As Dictionary(Of Integer, String)
    Public ReadOnly Property GlobalLuckIdIndex As List(Of Integer)
    Public ReadOnly Property GlobalLuckNameIndex As List(Of String)
    Public ReadOnly Property IDAddLuckList As Dictionary(Of Integer, String)
    Public ReadOnly Property IDAddLuckUpgradeMapper As Dictionary(Of Integer, List(Of Integer))
    Public ReadOnly Property IDinTrailList As Dictionary(Of Integer, String)
    Public ReadOnly Property IDoutTrailList As Dictionary(Of Integer, String)
    ''' <summary>Realm names; a unit's realm q.d and a skill's realm count from 1.</summary>
    Public ReadOnly Property GradeNames As List(Of String)
    ''' <summary>Hobby names; the first one has id 201.</summary>
    Public ReadOnly Property HobbyNames As List(Of String)
    Public ReadOnly Property IDRelationKindList As Dictionary(Of String, String)
    Public ReadOnly Property SkillTypeNames As New List(Of String)
    ''' <summary>Skill type, counted from 1, to the ids of its skills.</summary>
    Public ReadOnly Property IDSkillCataInfo As New Dictionary(Of Integer, List(Of Integer))
    Public ReadOnly Property IDSkillNameInfo As New Dictionary(Of Integer, String)
    ''' <summary>Skill id to its affixes, affix id to name.</summary>
    Public ReadOnly Property IDSkillProperInfo As New Dictionary(Of Integer, Dictionary(Of Integer, String))
    ''' <summary>Unit id to name, for the units of the save given to New.</summary>
    Public ReadOnly Property IDUnitNameList As New Dictionary(Of String, String)

    Private Shared ReadOnly _GameTables As New Lazy(Of SysInfo)(Function() New SysInfo())

    ''' <summary>The tables alone, for the lookups that have no SysInfo at hand.</summary>
    Friend Shared ReadOnly Property GameTables As SysInfo
        Get
            Return _GameTables.Value
        End Get
    End Property

    Public Sub New(Optional ByVal J As List(Of JObject) = Nothing)
        Dim Data = JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GameData.json")))
        For Each Cata As JObject In Data("items")
            IDAllItemInfo.Add(Cata.ToObject(Of Dictionary(Of Integer, String)))
        Next
        _IDSpecialItemInfo = Data("specialItems").ToObject(Of Dictionary(Of Integer, Integer))
        _IDRingSizeInfo = Data("ringSlots").ToObject(Of Dictionary(Of Integer, Integer))
        _IDLuckList = Data("lucks").ToObject(Of Dictionary(Of Integer, String))
        _GlobalLuckIdIndex = IDLuckList.Keys.ToList
        _GlobalLuckNameIndex = IDLuckList.Values.ToList
        _IDAddLuckList = Data("addLucks").ToObject(Of Dictionary(Of Integer, String))
        _IDAddLuckUpgradeMapper = Data("addLuckUpgrades").ToObject(Of Dictionary(Of Integer, List(Of Integer)))
        _IDinTrailList = Data("inTrails").ToObject(Of Dictionary(Of Integer, String))
        _IDoutTrailList = Data("outTrails").ToObject(Of Dictionary(Of Integer, String))
        _GradeNames = Data("realms").ToObject(Of List(Of String))
        _HobbyNames = Data("hobbies").ToObject(Of List(Of String))
        _IDRelationKindList = Data("relationKinds").ToObject(Of Dictionary(Of String, String))
        For Each SkillType As JObject In Data("skillTypes")
            SkillTypeNames.Add(SkillType("name"))
            Dim SkillIDs As New List(Of Integer)
            For Each Skill As JProperty In SkillType("skills")
                SkillIDs.Add(CInt(Skill.Name))
                IDSkillNameInfo.Add(CInt(Skill.Name), Skill.Value("name"))
                IDSkillProperInfo.Add(CInt(Skill.Name), Skill.Value("affixes").ToObject(Of Dictionary(Of Integer, String)))
            Next
            IDSkillCataInfo.Add(SkillTypeNames.Count, SkillIDs)
        Next
        If J Is Nothing Then Return
        For Each Unit As JProperty In J(Common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit"))("allUnit")
            IDUnitNameList.Add(Unit.Name, String.Concat(Unit.Value("q")("q").Values(Of String)))
        Next
    End Sub
End Class
