// dtree.js - tree menu of the WebHelp left frame (skins 6-13).
// leftmenu.html builds it as: d = new dTree("d"); d.add(id, parentId, name, url, title, target,
// icon, iconOpen); ... document.write(d);  The node with parent -1 is the root. A node with
// children is a folder, shown closed, that opens and closes on a click. Images come from pic/.
function dTree(objName) {
	this.obj = objName;
	this.nodes = [];
}

dTree.prototype.add = function (id, pid, name, url, title, target, icon, iconOpen) {
	this.nodes.push({ id: id, pid: pid, name: name, url: url || '', title: title || '',
		target: target || '', icon: icon || '', iconOpen: iconOpen || '' });
};

dTree.prototype.children = function (id) {
	var list = [];
	for (var i = 0; i < this.nodes.length; i++)
		if (this.nodes[i].pid == id) list.push(this.nodes[i]);
	return list;
};

// One node: the +/- toggle (a spacer for a page), the icon, the link or name, then a folder's
// children in a hidden, indented block.
dTree.prototype.node = function (n) {
	var kids = this.children(n.id), id = this.obj + n.id, i;
	var toggle = ' href="#" onclick="' + this.obj + '.o(' + n.id + '); return false;"';
	var h = '<div>' + (kids.length ? '<a' + toggle + '><img id="j' + id + '" src="pic/plus.gif" alt=""></a>'
		: '<img src="pic/empty.gif" alt="">');
	h += '<img id="i' + id + '" src="' + (n.icon || (kids.length ? 'pic/folder.gif' : 'pic/page.gif')) + '" alt=""> ';
	if (n.url)
		h += '<a href="' + n.url + '" title="' + n.title + '"' + (n.target ? ' target="' + n.target + '"' : '') + '>' + n.name + '</a>';
	else if (kids.length)
		h += '<a' + toggle + ' title="' + n.title + '">' + n.name + '</a>';
	else
		h += n.name;
	h += '</div>';
	if (kids.length) {
		h += '<div id="c' + id + '" style="display:none; margin-left:18px">';
		for (i = 0; i < kids.length; i++) h += this.node(kids[i]);
		h += '</div>';
	}
	return h;
};

// Opens or closes a folder: shows or hides its children and swaps the +/- and folder images.
dTree.prototype.o = function (id) {
	var n, i, box = document.getElementById('c' + this.obj + id);
	for (i = 0; i < this.nodes.length; i++) if (this.nodes[i].id == id) n = this.nodes[i];
	var open = box.style.display == 'none';
	box.style.display = open ? 'block' : 'none';
	document.getElementById('j' + this.obj + id).src = open ? 'pic/minus.gif' : 'pic/plus.gif';
	document.getElementById('i' + this.obj + id).src = open ? (n.iconOpen || n.icon || 'pic/folderopen.gif')
		: (n.icon || 'pic/folder.gif');
};

// document.write(d) calls this: the root line with its children below it.
dTree.prototype.toString = function () {
	var h = '<div class="dtree">', i, k, kids;
	for (i = 0; i < this.nodes.length; i++) {
		if (this.nodes[i].pid != -1) continue;
		h += '<div><img src="pic/imgfolder.gif" alt=""> ' + this.nodes[i].name + '</div>';
		kids = this.children(this.nodes[i].id);
		for (k = 0; k < kids.length; k++) h += this.node(kids[k]);
	}
	return h + '</div>';
};
